<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecipes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecipes))
        Me.fpsRecipes = New FarPoint.Win.Spread.FpSpread()
        Me.fpsvRecipes = New FarPoint.Win.Spread.SheetView()
        Me.EnvironmentListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me._JALNENEX_FeedlotDataSet = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSet()
        Me.EconomicsIDListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupListTableAdapter = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.GroupListTableAdapter()
        Me.EconomicsIDListTableAdapter = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.EconomicsIDListTableAdapter()
        Me.EnvironmentListTableAdapter = New JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.EnvironmentListTableAdapter()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblRecipeCombo = New System.Windows.Forms.Label()
        Me.ComboRecipe = New System.Windows.Forms.ComboBox()
        Me.btnOpenCattleGroup = New System.Windows.Forms.Button()
        Me.lblCattleGroupCombo = New System.Windows.Forms.Label()
        Me.comboCattleGroup = New System.Windows.Forms.ComboBox()
        Me.lblFormulator = New System.Windows.Forms.Label()
        Me.lblDateFormulated = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lblDateLastEdited = New System.Windows.Forms.Label()
        Me.txtDateLastEdited = New System.Windows.Forms.TextBox()
        Me.lblDefinedBy = New System.Windows.Forms.Label()
        Me.ComboDefinedBy = New System.Windows.Forms.ComboBox()
        Me.TSRecipes = New System.Windows.Forms.ToolStrip()
        Me.TSBCreateRecipe = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBRenameRecipe = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBCopyRecipe = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBCutRecipe = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBPasteRecipe = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBDeleteRecipe = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.TLPRecipes = New System.Windows.Forms.TableLayoutPanel()
        Me.txtFormulator = New System.Windows.Forms.TextBox()
        Me.txtDateFormulated = New System.Windows.Forms.TextBox()
        CType(Me.fpsRecipes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvRecipes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnvironmentListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._JALNENEX_FeedlotDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EconomicsIDListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSRecipes.SuspendLayout()
        Me.TLPRecipes.SuspendLayout()
        Me.SuspendLayout()
        '
        'fpsRecipes
        '
        Me.fpsRecipes.AccessibleDescription = "fpsRecipes, Cattle Groups, Row 0, Column 0, "
        Me.TLPRecipes.SetColumnSpan(Me.fpsRecipes, 13)
        Me.fpsRecipes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsRecipes.EditModeReplace = True
        Me.fpsRecipes.Location = New System.Drawing.Point(49, 33)
        Me.fpsRecipes.Name = "fpsRecipes"
        Me.fpsRecipes.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsvRecipes})
        Me.fpsRecipes.Size = New System.Drawing.Size(527, 297)
        Me.fpsRecipes.TabIndex = 4
        '
        'fpsvRecipes
        '
        Me.fpsvRecipes.Reset()
        Me.fpsvRecipes.SheetName = "Cattle Groups"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpsvRecipes.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpsvRecipes.AlternatingRows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType1.AllowEditorVerticalAlign = True
        Me.fpsvRecipes.Columns.Get(0).CellType = GeneralCellType1
        Me.fpsvRecipes.Columns.Get(0).Width = 20.0!
        Me.fpsvRecipes.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvRecipes.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvRecipes.RowHeader.Columns.Default.Resizable = False
        Me.fpsvRecipes.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'EnvironmentListBindingSource
        '
        Me.EnvironmentListBindingSource.DataMember = "EnvironmentList"
        Me.EnvironmentListBindingSource.DataSource = Me._JALNENEX_FeedlotDataSet
        '
        '_JALNENEX_FeedlotDataSet
        '
        Me._JALNENEX_FeedlotDataSet.DataSetName = "_JALNENEX_FeedlotDataSet"
        Me._JALNENEX_FeedlotDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'EconomicsIDListBindingSource
        '
        Me.EconomicsIDListBindingSource.DataMember = "EconomicsIDList"
        Me.EconomicsIDListBindingSource.DataSource = Me._JALNENEX_FeedlotDataSet
        '
        'GroupListBindingSource
        '
        Me.GroupListBindingSource.DataMember = "GroupList"
        Me.GroupListBindingSource.DataSource = Me._JALNENEX_FeedlotDataSet
        '
        'GroupListTableAdapter
        '
        Me.GroupListTableAdapter.ClearBeforeFill = True
        '
        'EconomicsIDListTableAdapter
        '
        Me.EconomicsIDListTableAdapter.ClearBeforeFill = True
        '
        'EnvironmentListTableAdapter
        '
        Me.EnvironmentListTableAdapter.ClearBeforeFill = True
        '
        'lblRecipeCombo
        '
        Me.lblRecipeCombo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPRecipes.SetColumnSpan(Me.lblRecipeCombo, 2)
        Me.lblRecipeCombo.Location = New System.Drawing.Point(49, 0)
        Me.lblRecipeCombo.Name = "lblRecipeCombo"
        Me.lblRecipeCombo.Size = New System.Drawing.Size(63, 30)
        Me.lblRecipeCombo.TabIndex = 0
        Me.lblRecipeCombo.Text = "Recipe Selector"
        Me.lblRecipeCombo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblRecipeCombo, "Select a Recipe to display")
        '
        'ComboRecipe
        '
        Me.TLPRecipes.SetColumnSpan(Me.ComboRecipe, 5)
        Me.ComboRecipe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboRecipe.FormattingEnabled = True
        Me.ComboRecipe.Location = New System.Drawing.Point(118, 3)
        Me.ComboRecipe.Name = "ComboRecipe"
        Me.ComboRecipe.Size = New System.Drawing.Size(204, 21)
        Me.ComboRecipe.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ComboRecipe, "Select a Recipe to display")
        '
        'btnOpenCattleGroup
        '
        Me.btnOpenCattleGroup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOpenCattleGroup.Enabled = False
        Me.btnOpenCattleGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenCattleGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenCattleGroup.Location = New System.Drawing.Point(579, 0)
        Me.btnOpenCattleGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenCattleGroup.Name = "btnOpenCattleGroup"
        Me.btnOpenCattleGroup.Size = New System.Drawing.Size(4, 23)
        Me.btnOpenCattleGroup.TabIndex = 13
        Me.btnOpenCattleGroup.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnOpenCattleGroup, "Click to show Cattle Group details")
        Me.btnOpenCattleGroup.UseVisualStyleBackColor = False
        Me.btnOpenCattleGroup.Visible = False
        '
        'lblCattleGroupCombo
        '
        Me.lblCattleGroupCombo.Location = New System.Drawing.Point(538, 0)
        Me.lblCattleGroupCombo.Name = "lblCattleGroupCombo"
        Me.lblCattleGroupCombo.Size = New System.Drawing.Size(12, 28)
        Me.lblCattleGroupCombo.TabIndex = 1
        Me.lblCattleGroupCombo.Text = "Cattle Group Selector"
        Me.lblCattleGroupCombo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblCattleGroupCombo, "Selects a Cattle Group to work with.")
        Me.lblCattleGroupCombo.Visible = False
        '
        'comboCattleGroup
        '
        Me.comboCattleGroup.BackColor = System.Drawing.SystemColors.Window
        Me.comboCattleGroup.DataSource = Me.GroupListBindingSource
        Me.comboCattleGroup.DisplayMember = "GroupName"
        Me.comboCattleGroup.FormattingEnabled = True
        Me.comboCattleGroup.Location = New System.Drawing.Point(586, 3)
        Me.comboCattleGroup.Name = "comboCattleGroup"
        Me.comboCattleGroup.Size = New System.Drawing.Size(1, 21)
        Me.comboCattleGroup.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.comboCattleGroup, "Selects a Cattle Group to work with.")
        Me.comboCattleGroup.ValueMember = "GroupID"
        Me.comboCattleGroup.Visible = False
        '
        'lblFormulator
        '
        Me.lblFormulator.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPRecipes.SetColumnSpan(Me.lblFormulator, 2)
        Me.lblFormulator.Location = New System.Drawing.Point(3, 333)
        Me.lblFormulator.Name = "lblFormulator"
        Me.lblFormulator.Size = New System.Drawing.Size(65, 23)
        Me.lblFormulator.TabIndex = 5
        Me.lblFormulator.Text = "Formulator"
        Me.lblFormulator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblFormulator, "Selects a Cattle Group to work with.")
        '
        'lblDateFormulated
        '
        Me.lblDateFormulated.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPRecipes.SetColumnSpan(Me.lblDateFormulated, 2)
        Me.lblDateFormulated.Location = New System.Drawing.Point(162, 333)
        Me.lblDateFormulated.Name = "lblDateFormulated"
        Me.lblDateFormulated.Size = New System.Drawing.Size(72, 23)
        Me.lblDateFormulated.TabIndex = 7
        Me.lblDateFormulated.Text = "Date Formulated"
        Me.lblDateFormulated.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblDateFormulated, "Date Formulated")
        '
        'lblNotes
        '
        Me.lblNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPRecipes.SetColumnSpan(Me.lblNotes, 2)
        Me.lblNotes.Location = New System.Drawing.Point(3, 356)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(65, 40)
        Me.lblNotes.TabIndex = 11
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblNotes, "Selects a Cattle Group to work with.")
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPRecipes.SetColumnSpan(Me.txtNotes, 12)
        Me.txtNotes.Location = New System.Drawing.Point(74, 359)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(502, 34)
        Me.txtNotes.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtNotes, "Enter Recipe Notes.  As long as desired.")
        '
        'lblDateLastEdited
        '
        Me.lblDateLastEdited.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPRecipes.SetColumnSpan(Me.lblDateLastEdited, 2)
        Me.lblDateLastEdited.Location = New System.Drawing.Point(372, 333)
        Me.lblDateLastEdited.Name = "lblDateLastEdited"
        Me.lblDateLastEdited.Size = New System.Drawing.Size(72, 23)
        Me.lblDateLastEdited.TabIndex = 9
        Me.lblDateLastEdited.Text = "Last Updated"
        Me.lblDateLastEdited.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblDateLastEdited, "Last Updated")
        '
        'txtDateLastEdited
        '
        Me.txtDateLastEdited.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPRecipes.SetColumnSpan(Me.txtDateLastEdited, 3)
        Me.txtDateLastEdited.Location = New System.Drawing.Point(450, 336)
        Me.txtDateLastEdited.Name = "txtDateLastEdited"
        Me.txtDateLastEdited.Size = New System.Drawing.Size(126, 20)
        Me.txtDateLastEdited.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtDateLastEdited, "Last Updated")
        '
        'lblDefinedBy
        '
        Me.lblDefinedBy.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPRecipes.SetColumnSpan(Me.lblDefinedBy, 2)
        Me.lblDefinedBy.Location = New System.Drawing.Point(328, 0)
        Me.lblDefinedBy.Name = "lblDefinedBy"
        Me.lblDefinedBy.Size = New System.Drawing.Size(72, 30)
        Me.lblDefinedBy.TabIndex = 2
        Me.lblDefinedBy.Text = "Enter By"
        Me.lblDefinedBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblDefinedBy, "Select a method for entering a Recipe")
        '
        'ComboDefinedBy
        '
        Me.TLPRecipes.SetColumnSpan(Me.ComboDefinedBy, 3)
        Me.ComboDefinedBy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboDefinedBy.FormattingEnabled = True
        Me.ComboDefinedBy.Location = New System.Drawing.Point(406, 3)
        Me.ComboDefinedBy.Name = "ComboDefinedBy"
        Me.ComboDefinedBy.Size = New System.Drawing.Size(126, 21)
        Me.ComboDefinedBy.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ComboDefinedBy, "Select a method for entering a Recipe")
        '
        'TSRecipes
        '
        Me.TSRecipes.AutoSize = False
        Me.TSRecipes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBCreateRecipe, Me.ToolStripSeparator7, Me.TSSBRenameRecipe, Me.ToolStripSeparator8, Me.TSSBCopyRecipe, Me.ToolStripSeparator9, Me.TSSBCutRecipe, Me.ToolStripSeparator10, Me.TSBPasteRecipe, Me.ToolStripSeparator11, Me.TSSBDeleteRecipe, Me.ToolStripSeparator12})
        Me.TSRecipes.Location = New System.Drawing.Point(0, 0)
        Me.TSRecipes.Name = "TSRecipes"
        Me.TSRecipes.Size = New System.Drawing.Size(659, 38)
        Me.TSRecipes.TabIndex = 0
        Me.TSRecipes.Text = "Recipes Tool Strip"
        '
        'TSBCreateRecipe
        '
        Me.TSBCreateRecipe.Image = CType(resources.GetObject("TSBCreateRecipe.Image"), System.Drawing.Image)
        Me.TSBCreateRecipe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBCreateRecipe.Name = "TSBCreateRecipe"
        Me.TSBCreateRecipe.Size = New System.Drawing.Size(83, 35)
        Me.TSBCreateRecipe.Text = "Create Recipe"
        Me.TSBCreateRecipe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSBCreateRecipe.ToolTipText = "Create Recipe"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBRenameRecipe
        '
        Me.TSSBRenameRecipe.Image = CType(resources.GetObject("TSSBRenameRecipe.Image"), System.Drawing.Image)
        Me.TSSBRenameRecipe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBRenameRecipe.Name = "TSSBRenameRecipe"
        Me.TSSBRenameRecipe.Size = New System.Drawing.Size(104, 35)
        Me.TSSBRenameRecipe.Text = "Rename Recipe"
        Me.TSSBRenameRecipe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSBRenameRecipe.ToolTipText = "Rename Recipe"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBCopyRecipe
        '
        Me.TSSBCopyRecipe.Image = CType(resources.GetObject("TSSBCopyRecipe.Image"), System.Drawing.Image)
        Me.TSSBCopyRecipe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBCopyRecipe.Name = "TSSBCopyRecipe"
        Me.TSSBCopyRecipe.Size = New System.Drawing.Size(89, 35)
        Me.TSSBCopyRecipe.Text = "Copy Recipe"
        Me.TSSBCopyRecipe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSBCopyRecipe.ToolTipText = "Copy Recipe and store it on the clipboard"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBCutRecipe
        '
        Me.TSSBCutRecipe.Image = CType(resources.GetObject("TSSBCutRecipe.Image"), System.Drawing.Image)
        Me.TSSBCutRecipe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBCutRecipe.Name = "TSSBCutRecipe"
        Me.TSSBCutRecipe.Size = New System.Drawing.Size(80, 35)
        Me.TSSBCutRecipe.Text = "Cut Recipe"
        Me.TSSBCutRecipe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSBCutRecipe.ToolTipText = "Cut Recipe and store it on the clipboard"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 38)
        '
        'TSBPasteRecipe
        '
        Me.TSBPasteRecipe.Image = CType(resources.GetObject("TSBPasteRecipe.Image"), System.Drawing.Image)
        Me.TSBPasteRecipe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBPasteRecipe.Name = "TSBPasteRecipe"
        Me.TSBPasteRecipe.Size = New System.Drawing.Size(77, 35)
        Me.TSBPasteRecipe.Text = "Paste Recipe"
        Me.TSBPasteRecipe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSBPasteRecipe.ToolTipText = "Paste Recipe from the clipboard to the current Cattle Group"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBDeleteRecipe
        '
        Me.TSSBDeleteRecipe.Image = CType(resources.GetObject("TSSBDeleteRecipe.Image"), System.Drawing.Image)
        Me.TSSBDeleteRecipe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBDeleteRecipe.Name = "TSSBDeleteRecipe"
        Me.TSSBDeleteRecipe.Size = New System.Drawing.Size(94, 35)
        Me.TSSBDeleteRecipe.Text = "Delete Recipe"
        Me.TSSBDeleteRecipe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSBDeleteRecipe.ToolTipText = "Delete Recipe permanently without storing it to the clipboard"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 38)
        '
        'TLPRecipes
        '
        Me.TLPRecipes.ColumnCount = 16
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.813348!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.417798!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.417798!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.235105!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 4.0!))
        Me.TLPRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TLPRecipes.Controls.Add(Me.ComboDefinedBy, 10, 0)
        Me.TLPRecipes.Controls.Add(Me.txtNotes, 2, 3)
        Me.TLPRecipes.Controls.Add(Me.txtFormulator, 2, 2)
        Me.TLPRecipes.Controls.Add(Me.lblFormulator, 0, 2)
        Me.TLPRecipes.Controls.Add(Me.fpsRecipes, 1, 1)
        Me.TLPRecipes.Controls.Add(Me.lblNotes, 0, 3)
        Me.TLPRecipes.Controls.Add(Me.lblRecipeCombo, 1, 0)
        Me.TLPRecipes.Controls.Add(Me.ComboRecipe, 3, 0)
        Me.TLPRecipes.Controls.Add(Me.lblDefinedBy, 8, 0)
        Me.TLPRecipes.Controls.Add(Me.txtDateFormulated, 6, 2)
        Me.TLPRecipes.Controls.Add(Me.lblDateFormulated, 4, 2)
        Me.TLPRecipes.Controls.Add(Me.txtDateLastEdited, 11, 2)
        Me.TLPRecipes.Controls.Add(Me.lblDateLastEdited, 9, 2)
        Me.TLPRecipes.Controls.Add(Me.comboCattleGroup, 15, 0)
        Me.TLPRecipes.Controls.Add(Me.btnOpenCattleGroup, 14, 0)
        Me.TLPRecipes.Controls.Add(Me.lblCattleGroupCombo, 13, 0)
        Me.TLPRecipes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLPRecipes.Location = New System.Drawing.Point(0, 38)
        Me.TLPRecipes.Name = "TLPRecipes"
        Me.TLPRecipes.RowCount = 4
        Me.TLPRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLPRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TLPRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TLPRecipes.Size = New System.Drawing.Size(659, 396)
        Me.TLPRecipes.TabIndex = 0
        '
        'txtFormulator
        '
        Me.TLPRecipes.SetColumnSpan(Me.txtFormulator, 2)
        Me.txtFormulator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFormulator.Location = New System.Drawing.Point(74, 336)
        Me.txtFormulator.Name = "txtFormulator"
        Me.txtFormulator.Size = New System.Drawing.Size(82, 20)
        Me.txtFormulator.TabIndex = 6
        '
        'txtDateFormulated
        '
        Me.txtDateFormulated.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPRecipes.SetColumnSpan(Me.txtDateFormulated, 3)
        Me.txtDateFormulated.Location = New System.Drawing.Point(240, 336)
        Me.txtDateFormulated.Name = "txtDateFormulated"
        Me.txtDateFormulated.Size = New System.Drawing.Size(126, 20)
        Me.txtDateFormulated.TabIndex = 8
        '
        'frmRecipes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 434)
        Me.Controls.Add(Me.TLPRecipes)
        Me.Controls.Add(Me.TSRecipes)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmRecipesLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.frmRecipesLocation
        Me.Name = "frmRecipes"
        Me.Text = "Recipes"
        CType(Me.fpsRecipes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvRecipes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnvironmentListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._JALNENEX_FeedlotDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EconomicsIDListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSRecipes.ResumeLayout(False)
        Me.TSRecipes.PerformLayout()
        Me.TLPRecipes.ResumeLayout(False)
        Me.TLPRecipes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fpsvRecipes As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsRecipes As FarPoint.Win.Spread.FpSpread
    Friend WithEvents _JALNENEX_FeedlotDataSet As JALNENEX.Feedlot._JALNENEX_FeedlotDataSet
    Friend WithEvents GroupListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GroupListTableAdapter As JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.GroupListTableAdapter
    Friend WithEvents EconomicsIDListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EconomicsIDListTableAdapter As JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.EconomicsIDListTableAdapter
    Friend WithEvents EnvironmentListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EnvironmentListTableAdapter As JALNENEX.Feedlot._JALNENEX_FeedlotDataSetTableAdapters.EnvironmentListTableAdapter
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TSRecipes As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBCreateRecipe As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSBRenameRecipe As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSBCopyRecipe As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSBCutRecipe As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBPasteRecipe As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSBDeleteRecipe As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboRecipe As System.Windows.Forms.ComboBox
    Friend WithEvents lblRecipeCombo As System.Windows.Forms.Label
    Friend WithEvents TLPRecipes As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFormulator As System.Windows.Forms.Label
    Friend WithEvents comboCattleGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblCattleGroupCombo As System.Windows.Forms.Label
    Friend WithEvents btnOpenCattleGroup As System.Windows.Forms.Button
    Friend WithEvents txtFormulator As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblDateFormulated As System.Windows.Forms.Label
    Friend WithEvents txtDateFormulated As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblDateLastEdited As System.Windows.Forms.Label
    Friend WithEvents txtDateLastEdited As System.Windows.Forms.TextBox
    Friend WithEvents ComboDefinedBy As System.Windows.Forms.ComboBox
    Friend WithEvents lblDefinedBy As System.Windows.Forms.Label
End Class
