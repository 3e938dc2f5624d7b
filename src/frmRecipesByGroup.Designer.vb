Partial Class frmRecipesbyGroup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecipesbyGroup))
        Me.fpsSimulation = New FarPoint.Win.Spread.FpSpread()
        Me.fpsvSimulation = New FarPoint.Win.Spread.SheetView()
        Me.btnOpenEnvironment = New System.Windows.Forms.Button()
        Me.btnOpenEconomics = New System.Windows.Forms.Button()
        Me.btnOpenCattleGroup = New System.Windows.Forms.Button()
        Me.lblEnvironmentCombo = New System.Windows.Forms.Label()
        Me.comboEnvironment = New System.Windows.Forms.ComboBox()
        Me.lblEconomicsCombo = New System.Windows.Forms.Label()
        Me.comboEconomics = New System.Windows.Forms.ComboBox()
        Me.lblCattleGroupCombo = New System.Windows.Forms.Label()
        Me.comboCattleGroup = New System.Windows.Forms.ComboBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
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
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBDaySteps = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBPrint = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboEnvironment = New System.Windows.Forms.ComboBox()
        Me.CheckBoxCascadeUpdatePeriods = New System.Windows.Forms.CheckBox()
        Me.btnRunProjections = New System.Windows.Forms.Button()
        Me.TLPSimulations = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.fpsSimulation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvSimulation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.TLPSimulations.SuspendLayout()
        Me.SuspendLayout()
        '
        'fpsSimulation
        '
        Me.fpsSimulation.AccessibleDescription = "fpsSimulation, Sheet1, Row 0, Column 0, "
        Me.fpsSimulation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TLPSimulations.SetColumnSpan(Me.fpsSimulation, 11)
        Me.fpsSimulation.EditModeReplace = True
        Me.fpsSimulation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpsSimulation.Location = New System.Drawing.Point(23, 48)
        Me.fpsSimulation.Name = "fpsSimulation"
        Me.fpsSimulation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsvSimulation})
        Me.fpsSimulation.Size = New System.Drawing.Size(1097, 551)
        Me.fpsSimulation.TabIndex = 0
        Me.fpsSimulation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpsvSimulation
        '
        Me.fpsvSimulation.Reset()
        Me.fpsvSimulation.SheetName = "Simulation"
        Me.fpsvSimulation.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpsvSimulation.AlternatingRows(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType1.AllowEditorVerticalAlign = True
        Me.fpsvSimulation.Columns(0).CellType = GeneralCellType1
        Me.fpsvSimulation.Columns(0).Width = 20.0!
        Me.fpsvSimulation.Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.Columns(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.Columns(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.Columns(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.Columns(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.Columns(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.Columns(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.Columns(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.Columns(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.Columns(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvSimulation.Columns(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvSimulation.RowHeader.Columns.Default.Resizable = False
        Me.fpsvSimulation.Rows.Default.Height = 12.0!
        Me.fpsvSimulation.Rows(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.fpsvSimulation.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnOpenEnvironment
        '
        Me.btnOpenEnvironment.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOpenEnvironment.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOpenEnvironment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenEnvironment.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenEnvironment.Location = New System.Drawing.Point(800, 18)
        Me.btnOpenEnvironment.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenEnvironment.Name = "btnOpenEnvironment"
        Me.btnOpenEnvironment.Size = New System.Drawing.Size(20, 23)
        Me.btnOpenEnvironment.TabIndex = 23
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
        Me.btnOpenEconomics.Location = New System.Drawing.Point(461, 18)
        Me.btnOpenEconomics.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenEconomics.Name = "btnOpenEconomics"
        Me.btnOpenEconomics.Size = New System.Drawing.Size(20, 23)
        Me.btnOpenEconomics.TabIndex = 22
        Me.btnOpenEconomics.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnOpenEconomics, "Click to show the Economic Template details.")
        Me.btnOpenEconomics.UseVisualStyleBackColor = False
        '
        'btnOpenCattleGroup
        '
        Me.btnOpenCattleGroup.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOpenCattleGroup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOpenCattleGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenCattleGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenCattleGroup.Location = New System.Drawing.Point(143, 19)
        Me.btnOpenCattleGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenCattleGroup.Name = "btnOpenCattleGroup"
        Me.btnOpenCattleGroup.Size = New System.Drawing.Size(20, 21)
        Me.btnOpenCattleGroup.TabIndex = 21
        Me.btnOpenCattleGroup.Text = "+"
        Me.btnOpenCattleGroup.UseVisualStyleBackColor = False
        '
        'lblEnvironmentCombo
        '
        Me.lblEnvironmentCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEnvironmentCombo.Location = New System.Drawing.Point(659, 16)
        Me.lblEnvironmentCombo.Name = "lblEnvironmentCombo"
        Me.lblEnvironmentCombo.Size = New System.Drawing.Size(138, 28)
        Me.lblEnvironmentCombo.TabIndex = 20
        Me.lblEnvironmentCombo.Text = "Environmental Template"
        Me.lblEnvironmentCombo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblEnvironmentCombo, "Select an Environmental Template to apply to all the Periods in the Cattle Group.")
        '
        'comboEnvironment
        '
        Me.comboEnvironment.DisplayMember = "EnvName"
        Me.comboEnvironment.FormattingEnabled = True
        Me.comboEnvironment.Location = New System.Drawing.Point(1126, 48)
        Me.comboEnvironment.Name = "comboEnvironment"
        Me.comboEnvironment.Size = New System.Drawing.Size(18, 21)
        Me.comboEnvironment.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.comboEnvironment, "Select an Environmental Template to apply to all the Periods in the Cattle Group.")
        Me.comboEnvironment.ValueMember = "EnvName"
        Me.comboEnvironment.Visible = False
        '
        'lblEconomicsCombo
        '
        Me.lblEconomicsCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEconomicsCombo.Location = New System.Drawing.Point(351, 16)
        Me.lblEconomicsCombo.Name = "lblEconomicsCombo"
        Me.lblEconomicsCombo.Size = New System.Drawing.Size(107, 28)
        Me.lblEconomicsCombo.TabIndex = 18
        Me.lblEconomicsCombo.Text = "Economic Template"
        Me.lblEconomicsCombo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblEconomicsCombo, "Select an Economic Template to apply to the Cattle Group.")
        '
        'comboEconomics
        '
        Me.comboEconomics.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboEconomics.DisplayMember = "EconID"
        Me.comboEconomics.FormattingEnabled = True
        Me.comboEconomics.Location = New System.Drawing.Point(481, 19)
        Me.comboEconomics.Margin = New System.Windows.Forms.Padding(0)
        Me.comboEconomics.Name = "comboEconomics"
        Me.comboEconomics.Size = New System.Drawing.Size(175, 21)
        Me.comboEconomics.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.comboEconomics, "Select an Economic Template to apply to the Cattle Group.")
        Me.comboEconomics.ValueMember = "EconID"
        '
        'lblCattleGroupCombo
        '
        Me.lblCattleGroupCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCattleGroupCombo.Location = New System.Drawing.Point(23, 16)
        Me.lblCattleGroupCombo.Name = "lblCattleGroupCombo"
        Me.lblCattleGroupCombo.Size = New System.Drawing.Size(117, 28)
        Me.lblCattleGroupCombo.TabIndex = 16
        Me.lblCattleGroupCombo.Text = "Cattle Group Selector"
        Me.lblCattleGroupCombo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCattleGroupCombo, "Selects a Cattle Group to work with.")
        '
        'comboCattleGroup
        '
        Me.comboCattleGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboCattleGroup.BackColor = System.Drawing.Color.White
        Me.comboCattleGroup.DisplayMember = "GroupID"
        Me.comboCattleGroup.FormattingEnabled = True
        Me.comboCattleGroup.Location = New System.Drawing.Point(163, 19)
        Me.comboCattleGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.comboCattleGroup.Name = "comboCattleGroup"
        Me.comboCattleGroup.Size = New System.Drawing.Size(175, 21)
        Me.comboCattleGroup.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.comboCattleGroup, "Selects a Cattle Group to work with.")
        Me.comboCattleGroup.ValueMember = "GroupID"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBCreatePeriod, Me.ToolStripSeparator1, Me.TSSBRenamePeriod, Me.ToolStripSeparator2, Me.TSSBCopyPeriod, Me.ToolStripSeparator3, Me.TSSBCutPeriod, Me.ToolStripSeparator5, Me.TSBPastePeriod, Me.ToolStripSeparator4, Me.TSSBDeletePeriod, Me.ToolStripSeparator7, Me.ToolStripSeparator8, Me.TSBDaySteps, Me.ToolStripSeparator6, Me.ToolStripSeparator9, Me.TSSBPrint, Me.ToolStripSeparator10, Me.ToolStripSeparator11})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1147, 38)
        Me.ToolStrip.TabIndex = 26
        Me.ToolStrip.Text = "ToolStrip1"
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
        Me.TSSBCopyPeriod.ToolTipText = "Copy Period and store it on the clipboard"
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
        Me.TSSBCutPeriod.ToolTipText = "Cut Period and store it on the clipboard"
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
        Me.TSBPastePeriod.ToolTipText = "Paste Period from the clipboard to the current Cattle Group"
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
        Me.TSSBDeletePeriod.ToolTipText = "Delete Period permanently without storing it to the clipboard"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 38)
        '
        'TSBDaySteps
        '
        Me.TSBDaySteps.Image = My.Resources.Resources.table_16xLG
        Me.TSBDaySteps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBDaySteps.Name = "TSBDaySteps"
        Me.TSBDaySteps.Size = New System.Drawing.Size(62, 35)
        Me.TSBDaySteps.Text = "Day Steps"
        Me.TSBDaySteps.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSBDaySteps.ToolTipText = "Create Day Steps table for the current Cattle Group"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 38)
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
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 38)
        '
        'cboEnvironment
        '
        Me.cboEnvironment.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboEnvironment.DisplayMember = "EnvName"
        Me.cboEnvironment.FormattingEnabled = True
        Me.cboEnvironment.Location = New System.Drawing.Point(820, 19)
        Me.cboEnvironment.Margin = New System.Windows.Forms.Padding(0)
        Me.cboEnvironment.Name = "cboEnvironment"
        Me.cboEnvironment.Size = New System.Drawing.Size(154, 21)
        Me.cboEnvironment.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.cboEnvironment, "Select an Environmental Template to apply to all the Periods in the Cattle Group.")
        Me.cboEnvironment.ValueMember = "EnvName"
        '
        'CheckBoxCascadeUpdatePeriods
        '
        Me.CheckBoxCascadeUpdatePeriods.Checked = My.MySettings.Default.CascadeUpdatePeriods
        Me.CheckBoxCascadeUpdatePeriods.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CascadeUpdatePeriods", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxCascadeUpdatePeriods.Location = New System.Drawing.Point(1126, 18)
        Me.CheckBoxCascadeUpdatePeriods.Name = "CheckBoxCascadeUpdatePeriods"
        Me.CheckBoxCascadeUpdatePeriods.Size = New System.Drawing.Size(15, 20)
        Me.CheckBoxCascadeUpdatePeriods.TabIndex = 27
        Me.CheckBoxCascadeUpdatePeriods.Text = "Cascade Update Periods?"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCascadeUpdatePeriods, "Check if you want changes to cascade through all Periods.")
        Me.CheckBoxCascadeUpdatePeriods.UseVisualStyleBackColor = True
        Me.CheckBoxCascadeUpdatePeriods.Visible = False
        '
        'btnRunProjections
        '
        Me.btnRunProjections.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnRunProjections.Location = New System.Drawing.Point(1007, 18)
        Me.btnRunProjections.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRunProjections.Name = "btnRunProjections"
        Me.btnRunProjections.Size = New System.Drawing.Size(116, 24)
        Me.btnRunProjections.TabIndex = 29
        Me.btnRunProjections.Text = "Rerun Projections"
        Me.btnRunProjections.UseVisualStyleBackColor = True
        '
        'TLPSimulations
        '
        Me.TLPSimulations.ColumnCount = 13
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.9904!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.98561!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.99121!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.98641!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.98881!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.98801!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.06954!))
        Me.TLPSimulations.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSimulations.Controls.Add(Me.lblCattleGroupCombo, 1, 1)
        Me.TLPSimulations.Controls.Add(Me.CheckBoxCascadeUpdatePeriods, 12, 1)
        Me.TLPSimulations.Controls.Add(Me.comboEnvironment, 12, 2)
        Me.TLPSimulations.Controls.Add(Me.btnRunProjections, 11, 1)
        Me.TLPSimulations.Controls.Add(Me.btnOpenCattleGroup, 2, 1)
        Me.TLPSimulations.Controls.Add(Me.cboEnvironment, 9, 1)
        Me.TLPSimulations.Controls.Add(Me.fpsSimulation, 1, 2)
        Me.TLPSimulations.Controls.Add(Me.comboCattleGroup, 3, 1)
        Me.TLPSimulations.Controls.Add(Me.lblEconomicsCombo, 4, 1)
        Me.TLPSimulations.Controls.Add(Me.btnOpenEconomics, 5, 1)
        Me.TLPSimulations.Controls.Add(Me.btnOpenEnvironment, 8, 1)
        Me.TLPSimulations.Controls.Add(Me.comboEconomics, 6, 1)
        Me.TLPSimulations.Controls.Add(Me.lblEnvironmentCombo, 7, 1)
        Me.TLPSimulations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLPSimulations.Location = New System.Drawing.Point(0, 38)
        Me.TLPSimulations.Name = "TLPSimulations"
        Me.TLPSimulations.RowCount = 3
        Me.TLPSimulations.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TLPSimulations.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPSimulations.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLPSimulations.Size = New System.Drawing.Size(1147, 602)
        Me.TLPSimulations.TabIndex = 30
        '
        'frmRecipesbyGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1147, 640)
        Me.Controls.Add(Me.TLPSimulations)
        Me.Controls.Add(Me.ToolStrip)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmSimulationLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.frmSimulationLocation
        Me.Name = "frmRecipesbyGroup"
        Me.Text = "Simulations"
        CType(Me.fpsSimulation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvSimulation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TLPSimulations.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents fpsvSimulation As FarPoint.Win.Spread.SheetView
End Class
