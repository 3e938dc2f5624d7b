Partial Class frmFeedPricing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFeedPricing))
        Me.fpsFeeds = New FarPoint.Win.Spread.FpSpread()
        Me.fpsvFeeds = New FarPoint.Win.Spread.SheetView()
        Me.EnvironmentListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EconomicsIDListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EconomicsIDListTableAdapter = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.EconomicsIDListTableAdapter()
        Me.EnvironmentListTableAdapter = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.EnvironmentListTableAdapter()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblFeedsSelector = New System.Windows.Forms.Label()
        Me.lblNutrientsSelector = New System.Windows.Forms.Label()
        Me.lblRSquared = New System.Windows.Forms.Label()
        Me.lblIntercept = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lblDateLastEdited = New System.Windows.Forms.Label()
        Me.txtDateLastEdited = New System.Windows.Forms.TextBox()
        Me.clbNutrientsSelector = New System.Windows.Forms.CheckedListBox()
        Me.clbFeedsSelector = New System.Windows.Forms.CheckedListBox()
        Me.lblFeedPriceAnalysisResults = New System.Windows.Forms.Label()
        Me.lblSlopes = New System.Windows.Forms.Label()
        Me.txtRSquared = New System.Windows.Forms.TextBox()
        Me.txtIntercept = New System.Windows.Forms.TextBox()
        Me.lblObservations = New System.Windows.Forms.Label()
        Me.txtObservations = New System.Windows.Forms.TextBox()
        Me.txtSlopes = New System.Windows.Forms.TextBox()
        Me.lblFeedDetails = New System.Windows.Forms.Label()
        Me.TLPFeedPriceAnalysis = New System.Windows.Forms.TableLayoutPanel()
        Me.TLPFeedPriceAnalysisResults = New System.Windows.Forms.TableLayoutPanel()
        Me.btnAnalyzeFeeds = New System.Windows.Forms.Button()
        CType(Me.fpsFeeds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvFeeds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnvironmentListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EconomicsIDListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TLPFeedPriceAnalysis.SuspendLayout()
        Me.TLPFeedPriceAnalysisResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'fpsFeeds
        '
        Me.fpsFeeds.AccessibleDescription = "fpsFeeds, Cattle Groups, Row 0, Column 0, "
        Me.fpsFeeds.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPFeedPriceAnalysis.SetColumnSpan(Me.fpsFeeds, 7)
        Me.fpsFeeds.EditModeReplace = True
        Me.fpsFeeds.Location = New System.Drawing.Point(3, 61)
        Me.fpsFeeds.Name = "fpsFeeds"
        Me.fpsFeeds.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsvFeeds})
        Me.fpsFeeds.Size = New System.Drawing.Size(871, 301)
        Me.fpsFeeds.TabIndex = 5
        '
        'fpsvFeeds
        '
        Me.fpsvFeeds.Reset()
        Me.fpsvFeeds.SheetName = "Cattle Groups"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpsvFeeds.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpsvFeeds.AlternatingRows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType1.AllowEditorVerticalAlign = True
        Me.fpsvFeeds.Columns.Get(0).CellType = GeneralCellType1
        Me.fpsvFeeds.Columns.Get(0).Width = 20.0!
        Me.fpsvFeeds.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvFeeds.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvFeeds.RowHeader.Columns.Default.Resizable = False
        Me.fpsvFeeds.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.fpsvFeeds.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'EconomicsIDListTableAdapter
        '
        Me.EconomicsIDListTableAdapter.ClearBeforeFill = True
        '
        'EnvironmentListTableAdapter
        '
        Me.EnvironmentListTableAdapter.ClearBeforeFill = True
        '
        'lblFeedsSelector
        '
        Me.TLPFeedPriceAnalysis.SetColumnSpan(Me.lblFeedsSelector, 2)
        Me.lblFeedsSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeedsSelector.Location = New System.Drawing.Point(3, 3)
        Me.lblFeedsSelector.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFeedsSelector.Name = "lblFeedsSelector"
        Me.lblFeedsSelector.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.TLPFeedPriceAnalysis.SetRowSpan(Me.lblFeedsSelector, 2)
        Me.lblFeedsSelector.Size = New System.Drawing.Size(114, 52)
        Me.lblFeedsSelector.TabIndex = 0
        Me.lblFeedsSelector.Text = "Feeds Selector"
        Me.lblFeedsSelector.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblFeedsSelector, "Select a Feed Type to Analyze")
        '
        'lblNutrientsSelector
        '
        Me.lblNutrientsSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNutrientsSelector.Location = New System.Drawing.Point(393, 3)
        Me.lblNutrientsSelector.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNutrientsSelector.Name = "lblNutrientsSelector"
        Me.lblNutrientsSelector.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.TLPFeedPriceAnalysis.SetRowSpan(Me.lblNutrientsSelector, 2)
        Me.lblNutrientsSelector.Size = New System.Drawing.Size(89, 52)
        Me.lblNutrientsSelector.TabIndex = 2
        Me.lblNutrientsSelector.Text = "Nutrients Selector"
        Me.lblNutrientsSelector.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblNutrientsSelector, "Selects which Nutrients to Analyze")
        '
        'lblRSquared
        '
        Me.lblRSquared.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRSquared.Location = New System.Drawing.Point(416, 17)
        Me.lblRSquared.Margin = New System.Windows.Forms.Padding(2)
        Me.lblRSquared.Name = "lblRSquared"
        Me.lblRSquared.Size = New System.Drawing.Size(97, 11)
        Me.lblRSquared.TabIndex = 6
        Me.lblRSquared.Text = "R Squared"
        Me.lblRSquared.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolTip1.SetToolTip(Me.lblRSquared, "R Squared Value of Analysis")
        '
        'lblIntercept
        '
        Me.lblIntercept.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIntercept.Location = New System.Drawing.Point(416, 32)
        Me.lblIntercept.Margin = New System.Windows.Forms.Padding(2)
        Me.lblIntercept.Name = "lblIntercept"
        Me.lblIntercept.Size = New System.Drawing.Size(97, 11)
        Me.lblIntercept.TabIndex = 8
        Me.lblIntercept.Text = "Intercept"
        Me.lblIntercept.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolTip1.SetToolTip(Me.lblIntercept, "Intercept Value of the Analysis")
        '
        'lblNotes
        '
        Me.lblNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNotes.Location = New System.Drawing.Point(12, 32)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(2)
        Me.lblNotes.Name = "lblNotes"
        Me.TLPFeedPriceAnalysisResults.SetRowSpan(Me.lblNotes, 2)
        Me.lblNotes.Size = New System.Drawing.Size(97, 28)
        Me.lblNotes.TabIndex = 4
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblNotes, "Selects a Cattle Group to work with.")
        '
        'txtNotes
        '
        Me.TLPFeedPriceAnalysisResults.SetColumnSpan(Me.txtNotes, 3)
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(113, 32)
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.TLPFeedPriceAnalysisResults.SetRowSpan(Me.txtNotes, 2)
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(299, 28)
        Me.txtNotes.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtNotes, "Enter Recipe Notes.  As long as desired.")
        '
        'lblDateLastEdited
        '
        Me.lblDateLastEdited.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateLastEdited.Location = New System.Drawing.Point(12, 17)
        Me.lblDateLastEdited.Margin = New System.Windows.Forms.Padding(2)
        Me.lblDateLastEdited.Name = "lblDateLastEdited"
        Me.lblDateLastEdited.Size = New System.Drawing.Size(97, 11)
        Me.lblDateLastEdited.TabIndex = 2
        Me.lblDateLastEdited.Text = "Last Updated"
        Me.lblDateLastEdited.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolTip1.SetToolTip(Me.lblDateLastEdited, "Last Updated")
        '
        'txtDateLastEdited
        '
        Me.txtDateLastEdited.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDateLastEdited.Location = New System.Drawing.Point(113, 17)
        Me.txtDateLastEdited.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDateLastEdited.Name = "txtDateLastEdited"
        Me.txtDateLastEdited.Size = New System.Drawing.Size(97, 20)
        Me.txtDateLastEdited.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtDateLastEdited, "Last Updated")
        '
        'clbNutrientsSelector
        '
        Me.clbNutrientsSelector.CheckOnClick = True
        Me.TLPFeedPriceAnalysis.SetColumnSpan(Me.clbNutrientsSelector, 2)
        Me.clbNutrientsSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbNutrientsSelector.FormattingEnabled = True
        Me.clbNutrientsSelector.IntegralHeight = False
        Me.clbNutrientsSelector.Location = New System.Drawing.Point(488, 3)
        Me.clbNutrientsSelector.MultiColumn = True
        Me.clbNutrientsSelector.Name = "clbNutrientsSelector"
        Me.TLPFeedPriceAnalysis.SetRowSpan(Me.clbNutrientsSelector, 2)
        Me.clbNutrientsSelector.Size = New System.Drawing.Size(294, 52)
        Me.clbNutrientsSelector.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.clbNutrientsSelector, "Select Nutrients to Analyze")
        '
        'clbFeedsSelector
        '
        Me.clbFeedsSelector.CheckOnClick = True
        Me.clbFeedsSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbFeedsSelector.FormattingEnabled = True
        Me.clbFeedsSelector.IntegralHeight = False
        Me.clbFeedsSelector.Location = New System.Drawing.Point(123, 3)
        Me.clbFeedsSelector.MultiColumn = True
        Me.clbFeedsSelector.Name = "clbFeedsSelector"
        Me.TLPFeedPriceAnalysis.SetRowSpan(Me.clbFeedsSelector, 2)
        Me.clbFeedsSelector.Size = New System.Drawing.Size(264, 52)
        Me.clbFeedsSelector.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.clbFeedsSelector, "Select Feeds to Analyze by Feed Type")
        '
        'lblFeedPriceAnalysisResults
        '
        Me.lblFeedPriceAnalysisResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TLPFeedPriceAnalysisResults.SetColumnSpan(Me.lblFeedPriceAnalysisResults, 4)
        Me.lblFeedPriceAnalysisResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeedPriceAnalysisResults.Location = New System.Drawing.Point(414, 0)
        Me.lblFeedPriceAnalysisResults.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFeedPriceAnalysisResults.Name = "lblFeedPriceAnalysisResults"
        Me.lblFeedPriceAnalysisResults.Size = New System.Drawing.Size(430, 15)
        Me.lblFeedPriceAnalysisResults.TabIndex = 1
        Me.lblFeedPriceAnalysisResults.Text = "Feed Price Analysis Statistics"
        Me.lblFeedPriceAnalysisResults.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFeedPriceAnalysisResults, "Selects a Cattle Group to work with.")
        '
        'lblSlopes
        '
        Me.lblSlopes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSlopes.Location = New System.Drawing.Point(618, 17)
        Me.lblSlopes.Margin = New System.Windows.Forms.Padding(2)
        Me.lblSlopes.Name = "lblSlopes"
        Me.TLPFeedPriceAnalysisResults.SetRowSpan(Me.lblSlopes, 3)
        Me.lblSlopes.Size = New System.Drawing.Size(97, 43)
        Me.lblSlopes.TabIndex = 12
        Me.lblSlopes.Text = "Slopes"
        Me.lblSlopes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSlopes, "Slopes of the Analysis for each Nutrient")
        '
        'txtRSquared
        '
        Me.txtRSquared.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRSquared.Location = New System.Drawing.Point(517, 17)
        Me.txtRSquared.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRSquared.Name = "txtRSquared"
        Me.txtRSquared.Size = New System.Drawing.Size(97, 20)
        Me.txtRSquared.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtRSquared, "R Squared Value of Analysis")
        '
        'txtIntercept
        '
        Me.txtIntercept.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIntercept.Location = New System.Drawing.Point(517, 32)
        Me.txtIntercept.Margin = New System.Windows.Forms.Padding(2)
        Me.txtIntercept.Name = "txtIntercept"
        Me.txtIntercept.Size = New System.Drawing.Size(97, 20)
        Me.txtIntercept.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtIntercept, "Intercept Value of the Analysis")
        '
        'lblObservations
        '
        Me.lblObservations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblObservations.Location = New System.Drawing.Point(416, 47)
        Me.lblObservations.Margin = New System.Windows.Forms.Padding(2)
        Me.lblObservations.Name = "lblObservations"
        Me.lblObservations.Size = New System.Drawing.Size(97, 13)
        Me.lblObservations.TabIndex = 10
        Me.lblObservations.Text = "# Observations"
        Me.lblObservations.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolTip1.SetToolTip(Me.lblObservations, "Number of Observations in the Analysis")
        '
        'txtObservations
        '
        Me.txtObservations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservations.Location = New System.Drawing.Point(517, 47)
        Me.txtObservations.Margin = New System.Windows.Forms.Padding(2)
        Me.txtObservations.Name = "txtObservations"
        Me.txtObservations.Size = New System.Drawing.Size(97, 20)
        Me.txtObservations.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtObservations, "Number of Observations in the Analysis")
        '
        'txtSlopes
        '
        Me.txtSlopes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSlopes.Location = New System.Drawing.Point(719, 17)
        Me.txtSlopes.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSlopes.Multiline = True
        Me.txtSlopes.Name = "txtSlopes"
        Me.TLPFeedPriceAnalysisResults.SetRowSpan(Me.txtSlopes, 3)
        Me.txtSlopes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSlopes.Size = New System.Drawing.Size(123, 43)
        Me.txtSlopes.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtSlopes, "Number of Observations in the Analysis")
        '
        'lblFeedDetails
        '
        Me.lblFeedDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLPFeedPriceAnalysisResults.SetColumnSpan(Me.lblFeedDetails, 4)
        Me.lblFeedDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeedDetails.Location = New System.Drawing.Point(10, 0)
        Me.lblFeedDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFeedDetails.Name = "lblFeedDetails"
        Me.lblFeedDetails.Size = New System.Drawing.Size(404, 15)
        Me.lblFeedDetails.TabIndex = 0
        Me.lblFeedDetails.Text = "Feed Details"
        Me.lblFeedDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblFeedDetails, "Details for the Currently Selected Feed")
        '
        'TLPFeedPriceAnalysis
        '
        Me.TLPFeedPriceAnalysis.ColumnCount = 7
        Me.TLPFeedPriceAnalysis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TLPFeedPriceAnalysis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPFeedPriceAnalysis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.85714!))
        Me.TLPFeedPriceAnalysis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TLPFeedPriceAnalysis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.85714!))
        Me.TLPFeedPriceAnalysis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPFeedPriceAnalysis.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TLPFeedPriceAnalysis.Controls.Add(Me.TLPFeedPriceAnalysisResults, 0, 3)
        Me.TLPFeedPriceAnalysis.Controls.Add(Me.clbFeedsSelector, 2, 0)
        Me.TLPFeedPriceAnalysis.Controls.Add(Me.fpsFeeds, 0, 2)
        Me.TLPFeedPriceAnalysis.Controls.Add(Me.lblFeedsSelector, 0, 0)
        Me.TLPFeedPriceAnalysis.Controls.Add(Me.lblNutrientsSelector, 3, 0)
        Me.TLPFeedPriceAnalysis.Controls.Add(Me.btnAnalyzeFeeds, 6, 0)
        Me.TLPFeedPriceAnalysis.Controls.Add(Me.clbNutrientsSelector, 4, 0)
        Me.TLPFeedPriceAnalysis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLPFeedPriceAnalysis.Location = New System.Drawing.Point(0, 0)
        Me.TLPFeedPriceAnalysis.Name = "TLPFeedPriceAnalysis"
        Me.TLPFeedPriceAnalysis.RowCount = 5
        Me.TLPFeedPriceAnalysis.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.0!))
        Me.TLPFeedPriceAnalysis.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPFeedPriceAnalysis.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 76.0!))
        Me.TLPFeedPriceAnalysis.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TLPFeedPriceAnalysis.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TLPFeedPriceAnalysis.Size = New System.Drawing.Size(877, 439)
        Me.TLPFeedPriceAnalysis.TabIndex = 33
        '
        'TLPFeedPriceAnalysisResults
        '
        Me.TLPFeedPriceAnalysisResults.ColumnCount = 10
        Me.TLPFeedPriceAnalysis.SetColumnSpan(Me.TLPFeedPriceAnalysisResults, 7)
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12121!))
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12121!))
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12121!))
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12121!))
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12121!))
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12121!))
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12121!))
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.15152!))
        Me.TLPFeedPriceAnalysisResults.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.lblFeedDetails, 1, 0)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.lblObservations, 5, 3)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.txtObservations, 6, 3)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.lblSlopes, 7, 1)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.txtRSquared, 6, 1)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.lblFeedPriceAnalysisResults, 5, 0)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.txtIntercept, 6, 2)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.txtNotes, 2, 2)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.lblNotes, 1, 2)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.lblRSquared, 5, 1)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.lblIntercept, 5, 2)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.txtDateLastEdited, 2, 1)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.txtSlopes, 8, 1)
        Me.TLPFeedPriceAnalysisResults.Controls.Add(Me.lblDateLastEdited, 1, 1)
        Me.TLPFeedPriceAnalysisResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLPFeedPriceAnalysisResults.Location = New System.Drawing.Point(3, 368)
        Me.TLPFeedPriceAnalysisResults.Name = "TLPFeedPriceAnalysisResults"
        Me.TLPFeedPriceAnalysisResults.RowCount = 4
        Me.TLPFeedPriceAnalysisResults.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TLPFeedPriceAnalysisResults.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TLPFeedPriceAnalysisResults.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TLPFeedPriceAnalysisResults.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TLPFeedPriceAnalysisResults.Size = New System.Drawing.Size(871, 62)
        Me.TLPFeedPriceAnalysisResults.TabIndex = 6
        '
        'btnAnalyzeFeeds
        '
        Me.btnAnalyzeFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAnalyzeFeeds.Location = New System.Drawing.Point(788, 3)
        Me.btnAnalyzeFeeds.Name = "btnAnalyzeFeeds"
        Me.TLPFeedPriceAnalysis.SetRowSpan(Me.btnAnalyzeFeeds, 2)
        Me.btnAnalyzeFeeds.Size = New System.Drawing.Size(86, 52)
        Me.btnAnalyzeFeeds.TabIndex = 4
        Me.btnAnalyzeFeeds.Text = "Analyze Feeds"
        Me.btnAnalyzeFeeds.UseVisualStyleBackColor = True
        '
        'frmFeedPricing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(877, 439)
        Me.Controls.Add(Me.TLPFeedPriceAnalysis)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmFeedPricingLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.frmFeedPricingLocation
        Me.Name = "frmFeedPricing"
        Me.Text = "Feed Pricing"
        CType(Me.fpsFeeds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvFeeds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnvironmentListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EconomicsIDListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TLPFeedPriceAnalysis.ResumeLayout(False)
        Me.TLPFeedPriceAnalysisResults.ResumeLayout(False)
        Me.TLPFeedPriceAnalysisResults.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
