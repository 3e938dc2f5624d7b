<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDaySteps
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
        Me.components = New System.ComponentModel.Container
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDaySteps))
        Me.fpsDaySteps = New FarPoint.Win.Spread.FpSpread
        Me.fpsvDaySteps = New FarPoint.Win.Spread.SheetView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCattleGroupCombo = New System.Windows.Forms.Label
        Me.comboCattleGroup = New System.Windows.Forms.ComboBox
        Me.btnOpenCattleGroup = New System.Windows.Forms.Button
        Me.lblDayStepSelector = New System.Windows.Forms.Label
        Me.lblDateSelector = New System.Windows.Forms.Label
        Me.DTPDateSelector = New System.Windows.Forms.DateTimePicker
        Me.ChkBoxAdjDMI = New System.Windows.Forms.CheckBox
        Me.ChkBoxJALNENEXIntakeBiasAdj = New System.Windows.Forms.CheckBox
        Me.ChkBoxAutoAdjDMIEnv = New System.Windows.Forms.CheckBox
        Me.ChkBoxAutoAdjMaintReq = New System.Windows.Forms.CheckBox
        Me.lblManualDMIEnvAdj = New System.Windows.Forms.Label
        Me.ChkBoxAdjMaintReq = New System.Windows.Forms.CheckBox
        Me.NUDSetDecimalPlaces = New System.Windows.Forms.NumericUpDown
        Me.lblSetDecimalPlaces = New System.Windows.Forms.Label
        Me.btnExportDaySteps = New System.Windows.Forms.Button
        Me.NUDDayStepSelector = New System.Windows.Forms.NumericUpDown
        Me.TLPProjectionSwitches = New System.Windows.Forms.TableLayoutPanel
        Me.NUDManualDMIEnvAdj = New System.Windows.Forms.NumericUpDown
        Me.TLPSelectors = New System.Windows.Forms.TableLayoutPanel
        CType(Me.fpsDaySteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvDaySteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDSetDecimalPlaces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDDayStepSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TLPProjectionSwitches.SuspendLayout()
        CType(Me.NUDManualDMIEnvAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TLPSelectors.SuspendLayout()
        Me.SuspendLayout()
        '
        'fpsDaySteps
        '
        Me.fpsDaySteps.AccessibleDescription = "fpsCattleGroups, Sheet1, Row 0, Column 0, "
        Me.TLPProjectionSwitches.SetColumnSpan(Me.fpsDaySteps, 6)
        Me.fpsDaySteps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsDaySteps.EditModeReplace = True
        Me.fpsDaySteps.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpsDaySteps.Location = New System.Drawing.Point(15, 30)
        Me.fpsDaySteps.Margin = New System.Windows.Forms.Padding(0)
        Me.fpsDaySteps.Name = "fpsDaySteps"
        Me.fpsDaySteps.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsvDaySteps})
        Me.fpsDaySteps.Size = New System.Drawing.Size(1116, 401)
        Me.fpsDaySteps.TabIndex = 0
        Me.fpsDaySteps.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpsvDaySteps
        '
        Me.fpsvDaySteps.Reset()
        Me.fpsvDaySteps.SheetName = "Cattle Groups"
        Me.fpsvDaySteps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpsvDaySteps.AlternatingRows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GeneralCellType1.AllowEditorVerticalAlign = True
        Me.fpsvDaySteps.Columns.Get(0).CellType = GeneralCellType1
        Me.fpsvDaySteps.Columns.Get(0).Width = 20.0!
        Me.fpsvDaySteps.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvDaySteps.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvDaySteps.RowHeader.Columns.Default.Resizable = False
        Me.fpsvDaySteps.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.fpsvDaySteps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblCattleGroupCombo
        '
        Me.lblCattleGroupCombo.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCattleGroupCombo.Location = New System.Drawing.Point(20, 5)
        Me.lblCattleGroupCombo.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCattleGroupCombo.Name = "lblCattleGroupCombo"
        Me.lblCattleGroupCombo.Size = New System.Drawing.Size(120, 29)
        Me.lblCattleGroupCombo.TabIndex = 1
        Me.lblCattleGroupCombo.Text = "Cattle Group Selector"
        Me.lblCattleGroupCombo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCattleGroupCombo, "Selects a Cattle Group to work with.")
        '
        'comboCattleGroup
        '
        Me.comboCattleGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboCattleGroup.BackColor = System.Drawing.SystemColors.Window
        Me.comboCattleGroup.DisplayMember = "GroupID"
        Me.comboCattleGroup.FormattingEnabled = True
        Me.comboCattleGroup.Location = New System.Drawing.Point(160, 9)
        Me.comboCattleGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.comboCattleGroup.Name = "comboCattleGroup"
        Me.comboCattleGroup.Size = New System.Drawing.Size(183, 21)
        Me.comboCattleGroup.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.comboCattleGroup, "Selects a Cattle Group to work with.")
        Me.comboCattleGroup.ValueMember = "GroupID"
        '
        'btnOpenCattleGroup
        '
        Me.btnOpenCattleGroup.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOpenCattleGroup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOpenCattleGroup.Enabled = False
        Me.btnOpenCattleGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenCattleGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenCattleGroup.Location = New System.Drawing.Point(140, 8)
        Me.btnOpenCattleGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenCattleGroup.Name = "btnOpenCattleGroup"
        Me.btnOpenCattleGroup.Size = New System.Drawing.Size(20, 23)
        Me.btnOpenCattleGroup.TabIndex = 2
        Me.btnOpenCattleGroup.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnOpenCattleGroup, "Click to show Cattle Group details")
        Me.btnOpenCattleGroup.UseVisualStyleBackColor = False
        Me.btnOpenCattleGroup.Visible = False
        '
        'lblDayStepSelector
        '
        Me.lblDayStepSelector.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDayStepSelector.Location = New System.Drawing.Point(364, 5)
        Me.lblDayStepSelector.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDayStepSelector.Name = "lblDayStepSelector"
        Me.lblDayStepSelector.Size = New System.Drawing.Size(102, 29)
        Me.lblDayStepSelector.TabIndex = 4
        Me.lblDayStepSelector.Text = "Day Step Locator"
        Me.lblDayStepSelector.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblDayStepSelector, "Moves focus to selected Day Step.")
        '
        'lblDateSelector
        '
        Me.lblDateSelector.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDateSelector.Location = New System.Drawing.Point(538, 5)
        Me.lblDateSelector.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDateSelector.Name = "lblDateSelector"
        Me.lblDateSelector.Size = New System.Drawing.Size(102, 29)
        Me.lblDateSelector.TabIndex = 6
        Me.lblDateSelector.Text = "Date Locator"
        Me.lblDateSelector.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblDateSelector, "Moves focus to selected Date.")
        '
        'DTPDateSelector
        '
        Me.DTPDateSelector.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DTPDateSelector.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDateSelector.Location = New System.Drawing.Point(640, 10)
        Me.DTPDateSelector.Margin = New System.Windows.Forms.Padding(0)
        Me.DTPDateSelector.Name = "DTPDateSelector"
        Me.DTPDateSelector.Size = New System.Drawing.Size(102, 20)
        Me.DTPDateSelector.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.DTPDateSelector, "Moves focus to selected Date.")
        '
        'ChkBoxAdjDMI
        '
        Me.ChkBoxAdjDMI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkBoxAdjDMI.Location = New System.Drawing.Point(15, 0)
        Me.ChkBoxAdjDMI.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkBoxAdjDMI.Name = "ChkBoxAdjDMI"
        Me.ChkBoxAdjDMI.Size = New System.Drawing.Size(167, 30)
        Me.ChkBoxAdjDMI.TabIndex = 0
        Me.ChkBoxAdjDMI.Text = "Auto Adjust DMI?"
        Me.ToolTip1.SetToolTip(Me.ChkBoxAdjDMI, "Allow any adjustments away from the Basal DMI?")
        Me.ChkBoxAdjDMI.UseVisualStyleBackColor = True
        '
        'ChkBoxJALNENEXIntakeBiasAdj
        '
        Me.ChkBoxJALNENEXIntakeBiasAdj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkBoxJALNENEXIntakeBiasAdj.Location = New System.Drawing.Point(182, 0)
        Me.ChkBoxJALNENEXIntakeBiasAdj.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkBoxJALNENEXIntakeBiasAdj.Name = "ChkBoxJALNENEXIntakeBiasAdj"
        Me.ChkBoxJALNENEXIntakeBiasAdj.Size = New System.Drawing.Size(222, 30)
        Me.ChkBoxJALNENEXIntakeBiasAdj.TabIndex = 1
        Me.ChkBoxJALNENEXIntakeBiasAdj.Text = "Use JALNENEX DMI Bias Adjustment?"
        Me.ToolTip1.SetToolTip(Me.ChkBoxJALNENEXIntakeBiasAdj, "Use the JALNENEX DMI Bias Adjustment?")
        Me.ChkBoxJALNENEXIntakeBiasAdj.UseVisualStyleBackColor = True
        '
        'ChkBoxAutoAdjDMIEnv
        '
        Me.ChkBoxAutoAdjDMIEnv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkBoxAutoAdjDMIEnv.Location = New System.Drawing.Point(404, 0)
        Me.ChkBoxAutoAdjDMIEnv.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkBoxAutoAdjDMIEnv.Name = "ChkBoxAutoAdjDMIEnv"
        Me.ChkBoxAutoAdjDMIEnv.Size = New System.Drawing.Size(222, 30)
        Me.ChkBoxAutoAdjDMIEnv.TabIndex = 2
        Me.ChkBoxAutoAdjDMIEnv.Text = "Auto Adjust DMI for Environment?"
        Me.ToolTip1.SetToolTip(Me.ChkBoxAutoAdjDMIEnv, "Automatically Adjust DMI for the Environment?")
        Me.ChkBoxAutoAdjDMIEnv.UseVisualStyleBackColor = True
        '
        'ChkBoxAutoAdjMaintReq
        '
        Me.ChkBoxAutoAdjMaintReq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkBoxAutoAdjMaintReq.Location = New System.Drawing.Point(631, 0)
        Me.ChkBoxAutoAdjMaintReq.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkBoxAutoAdjMaintReq.Name = "ChkBoxAutoAdjMaintReq"
        Me.ChkBoxAutoAdjMaintReq.Size = New System.Drawing.Size(278, 30)
        Me.ChkBoxAutoAdjMaintReq.TabIndex = 3
        Me.ChkBoxAutoAdjMaintReq.Text = "Auto Adjust Maintenance Requirement?"
        Me.ToolTip1.SetToolTip(Me.ChkBoxAutoAdjMaintReq, "If Adjusting Maintenance Energy Requirement, should it be automatic?")
        Me.ChkBoxAutoAdjMaintReq.UseVisualStyleBackColor = True
        '
        'lblManualDMIEnvAdj
        '
        Me.lblManualDMIEnvAdj.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblManualDMIEnvAdj.Enabled = False
        Me.lblManualDMIEnvAdj.Location = New System.Drawing.Point(1008, 9)
        Me.lblManualDMIEnvAdj.Margin = New System.Windows.Forms.Padding(0)
        Me.lblManualDMIEnvAdj.Name = "lblManualDMIEnvAdj"
        Me.lblManualDMIEnvAdj.Size = New System.Drawing.Size(105, 22)
        Me.lblManualDMIEnvAdj.TabIndex = 10
        Me.lblManualDMIEnvAdj.Text = "Manual DMI Env Adjustment (%)"
        Me.lblManualDMIEnvAdj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblManualDMIEnvAdj, "Moves focus to selected Day Step.")
        Me.lblManualDMIEnvAdj.Visible = False
        '
        'ChkBoxAdjMaintReq
        '
        Me.ChkBoxAdjMaintReq.AutoSize = True
        Me.ChkBoxAdjMaintReq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkBoxAdjMaintReq.Enabled = False
        Me.ChkBoxAdjMaintReq.Location = New System.Drawing.Point(629, 3)
        Me.ChkBoxAdjMaintReq.Name = "ChkBoxAdjMaintReq"
        Me.ChkBoxAdjMaintReq.Size = New System.Drawing.Size(1, 24)
        Me.ChkBoxAdjMaintReq.TabIndex = 32
        Me.ChkBoxAdjMaintReq.Text = "Adjust Maintenance Requirement?"
        Me.ToolTip1.SetToolTip(Me.ChkBoxAdjMaintReq, "Any Adjustments to Maintenance Energy Requirement?")
        Me.ChkBoxAdjMaintReq.UseVisualStyleBackColor = True
        Me.ChkBoxAdjMaintReq.Visible = False
        '
        'NUDSetDecimalPlaces
        '
        Me.NUDSetDecimalPlaces.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NUDSetDecimalPlaces.Location = New System.Drawing.Point(862, 10)
        Me.NUDSetDecimalPlaces.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDSetDecimalPlaces.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NUDSetDecimalPlaces.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDSetDecimalPlaces.Name = "NUDSetDecimalPlaces"
        Me.NUDSetDecimalPlaces.Size = New System.Drawing.Size(45, 20)
        Me.NUDSetDecimalPlaces.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.NUDSetDecimalPlaces, "Set the number of decimal places to display in the grid")
        Me.NUDSetDecimalPlaces.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblSetDecimalPlaces
        '
        Me.lblSetDecimalPlaces.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblSetDecimalPlaces.Location = New System.Drawing.Point(782, 5)
        Me.lblSetDecimalPlaces.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSetDecimalPlaces.Name = "lblSetDecimalPlaces"
        Me.lblSetDecimalPlaces.Size = New System.Drawing.Size(80, 29)
        Me.lblSetDecimalPlaces.TabIndex = 8
        Me.lblSetDecimalPlaces.Text = "Decimal Places"
        Me.lblSetDecimalPlaces.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblSetDecimalPlaces, "Set the number of decimal places to display in the grid")
        '
        'btnExportDaySteps
        '
        Me.btnExportDaySteps.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnExportDaySteps.AutoSize = True
        Me.btnExportDaySteps.Location = New System.Drawing.Point(911, 2)
        Me.btnExportDaySteps.Margin = New System.Windows.Forms.Padding(2)
        Me.btnExportDaySteps.Name = "btnExportDaySteps"
        Me.btnExportDaySteps.Size = New System.Drawing.Size(120, 26)
        Me.btnExportDaySteps.TabIndex = 33
        Me.btnExportDaySteps.Text = "Export Day Steps"
        Me.ToolTip1.SetToolTip(Me.btnExportDaySteps, "Export Day Steps")
        Me.btnExportDaySteps.UseVisualStyleBackColor = True
        '
        'NUDDayStepSelector
        '
        Me.NUDDayStepSelector.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NUDDayStepSelector.Location = New System.Drawing.Point(466, 10)
        Me.NUDDayStepSelector.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDDayStepSelector.Name = "NUDDayStepSelector"
        Me.NUDDayStepSelector.Size = New System.Drawing.Size(55, 20)
        Me.NUDDayStepSelector.TabIndex = 5
        '
        'TLPProjectionSwitches
        '
        Me.TLPProjectionSwitches.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPProjectionSwitches.ColumnCount = 8
        Me.TLPProjectionSwitches.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TLPProjectionSwitches.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TLPProjectionSwitches.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLPProjectionSwitches.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLPProjectionSwitches.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TLPProjectionSwitches.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TLPProjectionSwitches.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLPProjectionSwitches.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TLPProjectionSwitches.Controls.Add(Me.ChkBoxAdjDMI, 1, 0)
        Me.TLPProjectionSwitches.Controls.Add(Me.ChkBoxAutoAdjMaintReq, 5, 0)
        Me.TLPProjectionSwitches.Controls.Add(Me.fpsDaySteps, 1, 1)
        Me.TLPProjectionSwitches.Controls.Add(Me.ChkBoxAdjMaintReq, 4, 0)
        Me.TLPProjectionSwitches.Controls.Add(Me.ChkBoxAutoAdjDMIEnv, 3, 0)
        Me.TLPProjectionSwitches.Controls.Add(Me.ChkBoxJALNENEXIntakeBiasAdj, 2, 0)
        Me.TLPProjectionSwitches.Controls.Add(Me.btnExportDaySteps, 6, 0)
        Me.TLPProjectionSwitches.Location = New System.Drawing.Point(0, 35)
        Me.TLPProjectionSwitches.Margin = New System.Windows.Forms.Padding(0)
        Me.TLPProjectionSwitches.Name = "TLPProjectionSwitches"
        Me.TLPProjectionSwitches.RowCount = 3
        Me.TLPProjectionSwitches.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPProjectionSwitches.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLPProjectionSwitches.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TLPProjectionSwitches.Size = New System.Drawing.Size(1144, 441)
        Me.TLPProjectionSwitches.TabIndex = 1
        '
        'NUDManualDMIEnvAdj
        '
        Me.NUDManualDMIEnvAdj.DecimalPlaces = 1
        Me.NUDManualDMIEnvAdj.Enabled = False
        Me.NUDManualDMIEnvAdj.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUDManualDMIEnvAdj.Location = New System.Drawing.Point(1116, 8)
        Me.NUDManualDMIEnvAdj.Name = "NUDManualDMIEnvAdj"
        Me.NUDManualDMIEnvAdj.Size = New System.Drawing.Size(14, 20)
        Me.NUDManualDMIEnvAdj.TabIndex = 11
        Me.NUDManualDMIEnvAdj.Visible = False
        '
        'TLPSelectors
        '
        Me.TLPSelectors.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPSelectors.ColumnCount = 13
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.97871!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.96807!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.26532!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.786559!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.26532!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.26532!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.26532!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.857393!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.34799!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TLPSelectors.Controls.Add(Me.lblCattleGroupCombo, 1, 1)
        Me.TLPSelectors.Controls.Add(Me.NUDManualDMIEnvAdj, 11, 1)
        Me.TLPSelectors.Controls.Add(Me.NUDSetDecimalPlaces, 9, 1)
        Me.TLPSelectors.Controls.Add(Me.btnOpenCattleGroup, 2, 1)
        Me.TLPSelectors.Controls.Add(Me.comboCattleGroup, 3, 1)
        Me.TLPSelectors.Controls.Add(Me.lblDayStepSelector, 4, 1)
        Me.TLPSelectors.Controls.Add(Me.NUDDayStepSelector, 5, 1)
        Me.TLPSelectors.Controls.Add(Me.lblDateSelector, 6, 1)
        Me.TLPSelectors.Controls.Add(Me.DTPDateSelector, 7, 1)
        Me.TLPSelectors.Controls.Add(Me.lblSetDecimalPlaces, 8, 1)
        Me.TLPSelectors.Controls.Add(Me.lblManualDMIEnvAdj, 10, 1)
        Me.TLPSelectors.Location = New System.Drawing.Point(0, 0)
        Me.TLPSelectors.Margin = New System.Windows.Forms.Padding(0)
        Me.TLPSelectors.Name = "TLPSelectors"
        Me.TLPSelectors.RowCount = 2
        Me.TLPSelectors.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TLPSelectors.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPSelectors.Size = New System.Drawing.Size(1144, 35)
        Me.TLPSelectors.TabIndex = 0
        '
        'frmDaySteps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1144, 474)
        Me.Controls.Add(Me.TLPSelectors)
        Me.Controls.Add(Me.TLPProjectionSwitches)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmDayStepsLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.frmDayStepsLocation
        Me.Name = "frmDaySteps"
        Me.Text = "Day Steps"
        Me.ToolTip1.SetToolTip(Me, "Any Adjustments to DMI?")
        CType(Me.fpsDaySteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvDaySteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDSetDecimalPlaces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDayStepSelector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TLPProjectionSwitches.ResumeLayout(False)
        Me.TLPProjectionSwitches.PerformLayout()
        CType(Me.NUDManualDMIEnvAdj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TLPSelectors.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fpsvDaySteps As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsDaySteps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnOpenCattleGroup As System.Windows.Forms.Button
    Friend WithEvents lblCattleGroupCombo As System.Windows.Forms.Label
    Friend WithEvents comboCattleGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblDayStepSelector As System.Windows.Forms.Label
    Friend WithEvents NUDDayStepSelector As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDateSelector As System.Windows.Forms.Label
    Friend WithEvents DTPDateSelector As System.Windows.Forms.DateTimePicker
    Friend WithEvents TLPProjectionSwitches As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ChkBoxAdjDMI As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxAutoAdjMaintReq As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxAutoAdjDMIEnv As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxJALNENEXIntakeBiasAdj As System.Windows.Forms.CheckBox
    Friend WithEvents NUDManualDMIEnvAdj As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblManualDMIEnvAdj As System.Windows.Forms.Label
    Friend WithEvents ChkBoxAdjMaintReq As System.Windows.Forms.CheckBox
    Friend WithEvents NUDSetDecimalPlaces As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSetDecimalPlaces As System.Windows.Forms.Label
    Friend WithEvents TLPSelectors As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnExportDaySteps As System.Windows.Forms.Button
End Class
