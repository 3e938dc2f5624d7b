Partial Class frmSettingsAndPrefs
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'tlpRO_Templates
        '
        Me.tlpRO_Templates.ColumnCount = 2
        Me.tlpRO_Templates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tlpRO_Templates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRO_Templates.Controls.Add(Me.lblDefaultROs, 0, 0)
        Me.tlpRO_Templates.Controls.Add(Me.lblDefault_LDC_ROs, 0, 2)
        Me.tlpRO_Templates.Controls.Add(Me.lblDefault_LBC_ROs, 0, 4)
        Me.tlpRO_Templates.Controls.Add(Me.lblDefault_DC_ROs, 0, 6)
        Me.tlpRO_Templates.Controls.Add(Me.lblDefault_RH_ROs, 0, 8)
        Me.tlpRO_Templates.Controls.Add(Me.lblDefault_GF_ROs, 0, 10)
        Me.tlpRO_Templates.Controls.Add(Me.lblDefault_DP_ROs, 0, 12)
        Me.tlpRO_Templates.Controls.Add(Me.btnOpen_RO_Templates_Designer, 0, 14)
        Me.tlpRO_Templates.Controls.Add(Me.cbo_LDC_Default_RO_Template, 1, 2)
        Me.tlpRO_Templates.Controls.Add(Me.cbo_LBC_Default_RO_Template, 1, 4)
        Me.tlpRO_Templates.Controls.Add(Me.cbo_DC_Default_RO_Template, 1, 6)
        Me.tlpRO_Templates.Controls.Add(Me.cbo_RH_Default_RO_Template, 1, 8)
        Me.tlpRO_Templates.Controls.Add(Me.cbo_GF_Default_RO_Template, 1, 10)
        Me.tlpRO_Templates.Controls.Add(Me.cbo_DP_Default_RO_Template, 1, 12)
        Me.tlpRO_Templates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRO_Templates.Location = New System.Drawing.Point(0, 0)
        Me.tlpRO_Templates.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpRO_Templates.Name = "tlpRO_Templates"
        Me.tlpRO_Templates.RowCount = 16
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 4.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.tlpRO_Templates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpRO_Templates.Size = New System.Drawing.Size(538, 523)
        Me.tlpRO_Templates.TabIndex = 0
        '
        'lblDefaultROs
        '
        Me.lblDefaultROs.AutoSize = True
        Me.tlpRO_Templates.SetColumnSpan(Me.lblDefaultROs, 2)
        Me.lblDefaultROs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDefaultROs.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultROs.Location = New System.Drawing.Point(4, 4)
        Me.lblDefaultROs.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDefaultROs.Name = "lblDefaultROs"
        Me.lblDefaultROs.Size = New System.Drawing.Size(530, 41)
        Me.lblDefaultROs.TabIndex = 0
        Me.lblDefaultROs.Text = "Default Ration Outputs"
        Me.lblDefaultROs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDefault_LDC_ROs
        '
        Me.lblDefault_LDC_ROs.AutoSize = True
        Me.lblDefault_LDC_ROs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDefault_LDC_ROs.Location = New System.Drawing.Point(4, 57)
        Me.lblDefault_LDC_ROs.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDefault_LDC_ROs.Name = "lblDefault_LDC_ROs"
        Me.lblDefault_LDC_ROs.Size = New System.Drawing.Size(142, 32)
        Me.lblDefault_LDC_ROs.TabIndex = 1
        Me.lblDefault_LDC_ROs.Text = "Lactating Dairy Cow"
        Me.lblDefault_LDC_ROs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefault_LBC_ROs
        '
        Me.lblDefault_LBC_ROs.AutoSize = True
        Me.lblDefault_LBC_ROs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDefault_LBC_ROs.Location = New System.Drawing.Point(4, 109)
        Me.lblDefault_LBC_ROs.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDefault_LBC_ROs.Name = "lblDefault_LBC_ROs"
        Me.lblDefault_LBC_ROs.Size = New System.Drawing.Size(142, 32)
        Me.lblDefault_LBC_ROs.TabIndex = 2
        Me.lblDefault_LBC_ROs.Text = "Lactating Beef Cow"
        Me.lblDefault_LBC_ROs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefault_DC_ROs
        '
        Me.lblDefault_DC_ROs.AutoSize = True
        Me.lblDefault_DC_ROs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDefault_DC_ROs.Location = New System.Drawing.Point(4, 161)
        Me.lblDefault_DC_ROs.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDefault_DC_ROs.Name = "lblDefault_DC_ROs"
        Me.lblDefault_DC_ROs.Size = New System.Drawing.Size(142, 32)
        Me.lblDefault_DC_ROs.TabIndex = 3
        Me.lblDefault_DC_ROs.Text = "Dry Cow"
        Me.lblDefault_DC_ROs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefault_RH_ROs
        '
        Me.lblDefault_RH_ROs.AutoSize = True
        Me.lblDefault_RH_ROs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDefault_RH_ROs.Location = New System.Drawing.Point(4, 213)
        Me.lblDefault_RH_ROs.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDefault_RH_ROs.Name = "lblDefault_RH_ROs"
        Me.lblDefault_RH_ROs.Size = New System.Drawing.Size(142, 32)
        Me.lblDefault_RH_ROs.TabIndex = 4
        Me.lblDefault_RH_ROs.Text = "Replacement Heifer"
        Me.lblDefault_RH_ROs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefault_GF_ROs
        '
        Me.lblDefault_GF_ROs.AutoSize = True
        Me.lblDefault_GF_ROs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDefault_GF_ROs.Location = New System.Drawing.Point(4, 265)
        Me.lblDefault_GF_ROs.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDefault_GF_ROs.Name = "lblDefault_GF_ROs"
        Me.lblDefault_GF_ROs.Size = New System.Drawing.Size(142, 32)
        Me.lblDefault_GF_ROs.TabIndex = 5
        Me.lblDefault_GF_ROs.Text = "Growing/Finishing"
        Me.lblDefault_GF_ROs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefault_DP_ROs
        '
        Me.lblDefault_DP_ROs.AutoSize = True
        Me.lblDefault_DP_ROs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDefault_DP_ROs.Location = New System.Drawing.Point(4, 317)
        Me.lblDefault_DP_ROs.Margin = New System.Windows.Forms.Padding(4)
        Me.lblDefault_DP_ROs.Name = "lblDefault_DP_ROs"
        Me.lblDefault_DP_ROs.Size = New System.Drawing.Size(142, 32)
        Me.lblDefault_DP_ROs.TabIndex = 6
        Me.lblDefault_DP_ROs.Text = "Dual Purpose"
        Me.lblDefault_DP_ROs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOpen_RO_Templates_Designer
        '
        Me.tlpRO_Templates.SetColumnSpan(Me.btnOpen_RO_Templates_Designer, 2)
        Me.btnOpen_RO_Templates_Designer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOpen_RO_Templates_Designer.Location = New System.Drawing.Point(56, 457)
        Me.btnOpen_RO_Templates_Designer.Margin = New System.Windows.Forms.Padding(56, 8, 56, 8)
        Me.btnOpen_RO_Templates_Designer.Name = "btnOpen_RO_Templates_Designer"
        Me.btnOpen_RO_Templates_Designer.Size = New System.Drawing.Size(426, 33)
        Me.btnOpen_RO_Templates_Designer.TabIndex = 7
        Me.btnOpen_RO_Templates_Designer.Text = "Add/Edit/Delete Ration Output Templates"
        Me.btnOpen_RO_Templates_Designer.UseVisualStyleBackColor = True
        '
        'cbo_LDC_Default_RO_Template
        '
        Me.cbo_LDC_Default_RO_Template.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbo_LDC_Default_RO_Template.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_LDC_Default_RO_Template.FormattingEnabled = True
        Me.cbo_LDC_Default_RO_Template.Location = New System.Drawing.Point(154, 63)
        Me.cbo_LDC_Default_RO_Template.Margin = New System.Windows.Forms.Padding(4, 10, 37, 3)
        Me.cbo_LDC_Default_RO_Template.Name = "cbo_LDC_Default_RO_Template"
        Me.cbo_LDC_Default_RO_Template.Size = New System.Drawing.Size(347, 21)
        Me.cbo_LDC_Default_RO_Template.TabIndex = 8
        '
        'cbo_LBC_Default_RO_Template
        '
        Me.cbo_LBC_Default_RO_Template.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbo_LBC_Default_RO_Template.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_LBC_Default_RO_Template.FormattingEnabled = True
        Me.cbo_LBC_Default_RO_Template.Location = New System.Drawing.Point(154, 115)
        Me.cbo_LBC_Default_RO_Template.Margin = New System.Windows.Forms.Padding(4, 10, 37, 3)
        Me.cbo_LBC_Default_RO_Template.Name = "cbo_LBC_Default_RO_Template"
        Me.cbo_LBC_Default_RO_Template.Size = New System.Drawing.Size(347, 21)
        Me.cbo_LBC_Default_RO_Template.TabIndex = 9
        '
        'cbo_DC_Default_RO_Template
        '
        Me.cbo_DC_Default_RO_Template.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbo_DC_Default_RO_Template.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_DC_Default_RO_Template.FormattingEnabled = True
        Me.cbo_DC_Default_RO_Template.Location = New System.Drawing.Point(154, 167)
        Me.cbo_DC_Default_RO_Template.Margin = New System.Windows.Forms.Padding(4, 10, 37, 3)
        Me.cbo_DC_Default_RO_Template.Name = "cbo_DC_Default_RO_Template"
        Me.cbo_DC_Default_RO_Template.Size = New System.Drawing.Size(347, 21)
        Me.cbo_DC_Default_RO_Template.TabIndex = 10
        '
        'cbo_RH_Default_RO_Template
        '
        Me.cbo_RH_Default_RO_Template.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbo_RH_Default_RO_Template.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_RH_Default_RO_Template.FormattingEnabled = True
        Me.cbo_RH_Default_RO_Template.Location = New System.Drawing.Point(154, 219)
        Me.cbo_RH_Default_RO_Template.Margin = New System.Windows.Forms.Padding(4, 10, 37, 3)
        Me.cbo_RH_Default_RO_Template.Name = "cbo_RH_Default_RO_Template"
        Me.cbo_RH_Default_RO_Template.Size = New System.Drawing.Size(347, 21)
        Me.cbo_RH_Default_RO_Template.TabIndex = 11
        '
        'cbo_GF_Default_RO_Template
        '
        Me.cbo_GF_Default_RO_Template.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbo_GF_Default_RO_Template.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_GF_Default_RO_Template.FormattingEnabled = True
        Me.cbo_GF_Default_RO_Template.Location = New System.Drawing.Point(154, 271)
        Me.cbo_GF_Default_RO_Template.Margin = New System.Windows.Forms.Padding(4, 10, 37, 3)
        Me.cbo_GF_Default_RO_Template.Name = "cbo_GF_Default_RO_Template"
        Me.cbo_GF_Default_RO_Template.Size = New System.Drawing.Size(347, 21)
        Me.cbo_GF_Default_RO_Template.TabIndex = 12
        '
        'cbo_DP_Default_RO_Template
        '
        Me.cbo_DP_Default_RO_Template.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbo_DP_Default_RO_Template.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_DP_Default_RO_Template.FormattingEnabled = True
        Me.cbo_DP_Default_RO_Template.Location = New System.Drawing.Point(154, 323)
        Me.cbo_DP_Default_RO_Template.Margin = New System.Windows.Forms.Padding(4, 10, 37, 3)
        Me.cbo_DP_Default_RO_Template.Name = "cbo_DP_Default_RO_Template"
        Me.cbo_DP_Default_RO_Template.Size = New System.Drawing.Size(347, 21)
        Me.cbo_DP_Default_RO_Template.TabIndex = 13
        '
        'stiRO_Templates
        '
        Me.stiRO_Templates.AttachedControl = Me.SuperTabControlPanel11
        Me.stiRO_Templates.GlobalItem = False
        Me.stiRO_Templates.Name = "stiRO_Templates"
        Me.stiRO_Templates.Text = "Ration Output Templates"
        Me.stiRO_Templates.Visible = False
        '
        'SuperTabControlPanel9
        '
        Me.SuperTabControlPanel9.Controls.Add(Me.tlpRecipes)
        Me.SuperTabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel9.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel9.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SuperTabControlPanel9.Name = "SuperTabControlPanel9"
        Me.SuperTabControlPanel9.Size = New System.Drawing.Size(780, 523)
        Me.SuperTabControlPanel9.TabIndex = 0
        Me.SuperTabControlPanel9.TabItem = Me.stiRecipesSettings
        '
        'tlpRecipes
        '
        Me.tlpRecipes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpRecipes.ColumnCount = 14
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142859!))
        Me.tlpRecipes.Controls.Add(Me.ComboDefinedBy, 4, 1)
        Me.tlpRecipes.Controls.Add(Me.lblDefinedBy, 1, 1)
        Me.tlpRecipes.Controls.Add(Me.chkMultipleRecipeScreens, 13, 6)
        Me.tlpRecipes.Controls.Add(Me.lblAllowMultipleRecipeScreens, 7, 6)
        Me.tlpRecipes.Controls.Add(Me.chkConfirmSanpshotWorkingSwitch, 13, 14)
        Me.tlpRecipes.Controls.Add(Me.chkShowSnapshotColumns, 13, 12)
        Me.tlpRecipes.Controls.Add(Me.chkSpanishFeedingSheets, 13, 10)
        Me.tlpRecipes.Controls.Add(Me.grpPredDMI_Equation, 7, 3)
        Me.tlpRecipes.Controls.Add(Me.lblFeedingSheet_AltColumnShading, 7, 8)
        Me.tlpRecipes.Controls.Add(Me.cboFeedingSheet_AltColumnShading, 12, 8)
        Me.tlpRecipes.Controls.Add(Me.lblSpanishFeedingSheets, 7, 10)
        Me.tlpRecipes.Controls.Add(Me.lblShowSnapshotColumns, 7, 12)
        Me.tlpRecipes.Controls.Add(Me.lblConfirmSanpshotWorkingSwitch, 7, 14)
        Me.tlpRecipes.Controls.Add(Me.grpRationAmountColumns, 0, 3)
        Me.tlpRecipes.Controls.Add(Me.grpRationShots, 0, 6)
        Me.tlpRecipes.Controls.Add(Me.lblRecipes_Max_Feed_Length, 0, 15)
        Me.tlpRecipes.Controls.Add(Me.nudRecipes_Max_Feed_Length, 2, 16)
        Me.tlpRecipes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRecipes.Location = New System.Drawing.Point(0, 0)
        Me.tlpRecipes.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpRecipes.Name = "tlpRecipes"
        Me.tlpRecipes.RowCount = 19
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpRecipes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRecipes.Size = New System.Drawing.Size(780, 523)
        Me.tlpRecipes.TabIndex = 0
        '
        'ComboDefinedBy
        '
        Me.tlpRecipes.SetColumnSpan(Me.ComboDefinedBy, 5)
        Me.ComboDefinedBy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboDefinedBy.FormattingEnabled = True
        Me.ComboDefinedBy.Location = New System.Drawing.Point(223, 23)
        Me.ComboDefinedBy.Name = "ComboDefinedBy"
        Me.ComboDefinedBy.Size = New System.Drawing.Size(269, 21)
        Me.ComboDefinedBy.TabIndex = 147
        '
        'lblDefinedBy
        '
        Me.lblDefinedBy.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpRecipes.SetColumnSpan(Me.lblDefinedBy, 3)
        Me.lblDefinedBy.Location = New System.Drawing.Point(58, 20)
        Me.lblDefinedBy.Name = "lblDefinedBy"
        Me.lblDefinedBy.Size = New System.Drawing.Size(159, 24)
        Me.lblDefinedBy.TabIndex = 146
        Me.lblDefinedBy.Text = "Enter By"
        Me.lblDefinedBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkMultipleRecipeScreens
        '
        Me.chkMultipleRecipeScreens.AutoSize = True
        Me.chkMultipleRecipeScreens.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMultipleRecipeScreens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkMultipleRecipeScreens.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMultipleRecipeScreens.Location = New System.Drawing.Point(719, 195)
        Me.chkMultipleRecipeScreens.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMultipleRecipeScreens.Name = "chkMultipleRecipeScreens"
        Me.chkMultipleRecipeScreens.Size = New System.Drawing.Size(57, 37)
        Me.chkMultipleRecipeScreens.TabIndex = 143
        Me.chkMultipleRecipeScreens.UseVisualStyleBackColor = True
        Me.chkMultipleRecipeScreens.Visible = False
        '
        'lblAllowMultipleRecipeScreens
        '
        Me.lblAllowMultipleRecipeScreens.AutoSize = True
        Me.tlpRecipes.SetColumnSpan(Me.lblAllowMultipleRecipeScreens, 6)
        Me.lblAllowMultipleRecipeScreens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAllowMultipleRecipeScreens.Location = New System.Drawing.Point(388, 194)
        Me.lblAllowMultipleRecipeScreens.Margin = New System.Windows.Forms.Padding(3)
        Me.lblAllowMultipleRecipeScreens.Name = "lblAllowMultipleRecipeScreens"
        Me.lblAllowMultipleRecipeScreens.Size = New System.Drawing.Size(324, 39)
        Me.lblAllowMultipleRecipeScreens.TabIndex = 142
        Me.lblAllowMultipleRecipeScreens.Text = "Allow Multiple Recipes Screens"
        Me.lblAllowMultipleRecipeScreens.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAllowMultipleRecipeScreens.Visible = False
        '
        'chkConfirmSanpshotWorkingSwitch
        '
        Me.chkConfirmSanpshotWorkingSwitch.AutoSize = True
        Me.chkConfirmSanpshotWorkingSwitch.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkConfirmSanpshotWorkingSwitch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkConfirmSanpshotWorkingSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirmSanpshotWorkingSwitch.Location = New System.Drawing.Point(719, 427)
        Me.chkConfirmSanpshotWorkingSwitch.Margin = New System.Windows.Forms.Padding(4)
        Me.chkConfirmSanpshotWorkingSwitch.Name = "chkConfirmSanpshotWorkingSwitch"
        Me.chkConfirmSanpshotWorkingSwitch.Size = New System.Drawing.Size(57, 37)
        Me.chkConfirmSanpshotWorkingSwitch.TabIndex = 133
        Me.chkConfirmSanpshotWorkingSwitch.UseVisualStyleBackColor = True
        Me.chkConfirmSanpshotWorkingSwitch.Visible = False
        '
        'chkShowSnapshotColumns
        '
        Me.chkShowSnapshotColumns.AutoSize = True
        Me.chkShowSnapshotColumns.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkShowSnapshotColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowSnapshotColumns.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowSnapshotColumns.Location = New System.Drawing.Point(719, 369)
        Me.chkShowSnapshotColumns.Margin = New System.Windows.Forms.Padding(4)
        Me.chkShowSnapshotColumns.Name = "chkShowSnapshotColumns"
        Me.chkShowSnapshotColumns.Size = New System.Drawing.Size(57, 37)
        Me.chkShowSnapshotColumns.TabIndex = 132
        Me.chkShowSnapshotColumns.UseVisualStyleBackColor = True
        Me.chkShowSnapshotColumns.Visible = False
        '
        'chkSpanishFeedingSheets
        '
        Me.chkSpanishFeedingSheets.AutoSize = True
        Me.chkSpanishFeedingSheets.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpanishFeedingSheets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSpanishFeedingSheets.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpanishFeedingSheets.Location = New System.Drawing.Point(719, 311)
        Me.chkSpanishFeedingSheets.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSpanishFeedingSheets.Name = "chkSpanishFeedingSheets"
        Me.chkSpanishFeedingSheets.Size = New System.Drawing.Size(57, 37)
        Me.chkSpanishFeedingSheets.TabIndex = 130
        Me.chkSpanishFeedingSheets.UseVisualStyleBackColor = True
        Me.chkSpanishFeedingSheets.Visible = False
        '
        'grpPredDMI_Equation
        '
        Me.tlpRecipes.SetColumnSpan(Me.grpPredDMI_Equation, 7)
        Me.grpPredDMI_Equation.Controls.Add(Me.tlpPredDMI_Equation)
        Me.grpPredDMI_Equation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpPredDMI_Equation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.grpPredDMI_Equation.Location = New System.Drawing.Point(387, 69)
        Me.grpPredDMI_Equation.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.grpPredDMI_Equation.Name = "grpPredDMI_Equation"
        Me.grpPredDMI_Equation.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.tlpRecipes.SetRowSpan(Me.grpPredDMI_Equation, 2)
        Me.grpPredDMI_Equation.Size = New System.Drawing.Size(391, 95)
        Me.grpPredDMI_Equation.TabIndex = 127
        Me.grpPredDMI_Equation.TabStop = False
        Me.grpPredDMI_Equation.Text = "Predicted Dry Matter Intake Equation"
        Me.grpPredDMI_Equation.Visible = False
        '
        'tlpPredDMI_Equation
        '
        Me.tlpPredDMI_Equation.ColumnCount = 3
        Me.tlpPredDMI_Equation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPredDMI_Equation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPredDMI_Equation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPredDMI_Equation.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpPredDMI_Equation.Controls.Add(Me.radPredDMI_CNCPS, 1, 0)
        Me.tlpPredDMI_Equation.Controls.Add(Me.radPredDMI_NRC, 1, 1)
        Me.tlpPredDMI_Equation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPredDMI_Equation.Location = New System.Drawing.Point(2, 17)
        Me.tlpPredDMI_Equation.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpPredDMI_Equation.Name = "tlpPredDMI_Equation"
        Me.tlpPredDMI_Equation.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.tlpPredDMI_Equation.RowCount = 2
        Me.tlpPredDMI_Equation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPredDMI_Equation.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPredDMI_Equation.Size = New System.Drawing.Size(387, 77)
        Me.tlpPredDMI_Equation.TabIndex = 0
        '
        'radPredDMI_CNCPS
        '
        Me.radPredDMI_CNCPS.AutoSize = True
        Me.radPredDMI_CNCPS.Checked = True
        Me.radPredDMI_CNCPS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radPredDMI_CNCPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.radPredDMI_CNCPS.Location = New System.Drawing.Point(109, 7)
        Me.radPredDMI_CNCPS.Margin = New System.Windows.Forms.Padding(13, 3, 13, 3)
        Me.radPredDMI_CNCPS.Name = "radPredDMI_CNCPS"
        Me.radPredDMI_CNCPS.Size = New System.Drawing.Size(167, 30)
        Me.radPredDMI_CNCPS.TabIndex = 0
        Me.radPredDMI_CNCPS.TabStop = True
        Me.radPredDMI_CNCPS.Text = "CNCPS"
        Me.radPredDMI_CNCPS.UseVisualStyleBackColor = True
        '
        'radPredDMI_NRC
        '
        Me.radPredDMI_NRC.AutoSize = True
        Me.radPredDMI_NRC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radPredDMI_NRC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.radPredDMI_NRC.Location = New System.Drawing.Point(109, 43)
        Me.radPredDMI_NRC.Margin = New System.Windows.Forms.Padding(13, 3, 13, 3)
        Me.radPredDMI_NRC.Name = "radPredDMI_NRC"
        Me.radPredDMI_NRC.Size = New System.Drawing.Size(167, 31)
        Me.radPredDMI_NRC.TabIndex = 1
        Me.radPredDMI_NRC.Text = "NRC"
        Me.radPredDMI_NRC.UseVisualStyleBackColor = True
        '
        'lblFeedingSheet_AltColumnShading
        '
        Me.tlpRecipes.SetColumnSpan(Me.lblFeedingSheet_AltColumnShading, 5)
        Me.lblFeedingSheet_AltColumnShading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeedingSheet_AltColumnShading.Location = New System.Drawing.Point(388, 252)
        Me.lblFeedingSheet_AltColumnShading.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFeedingSheet_AltColumnShading.Name = "lblFeedingSheet_AltColumnShading"
        Me.lblFeedingSheet_AltColumnShading.Size = New System.Drawing.Size(269, 39)
        Me.lblFeedingSheet_AltColumnShading.TabIndex = 128
        Me.lblFeedingSheet_AltColumnShading.Text = "Feeding Sheet Report - Alternate Column Shading"
        Me.lblFeedingSheet_AltColumnShading.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFeedingSheet_AltColumnShading.Visible = False
        '
        'cboFeedingSheet_AltColumnShading
        '
        Me.tlpRecipes.SetColumnSpan(Me.cboFeedingSheet_AltColumnShading, 2)
        Me.cboFeedingSheet_AltColumnShading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboFeedingSheet_AltColumnShading.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFeedingSheet_AltColumnShading.FormattingEnabled = True
        Me.cboFeedingSheet_AltColumnShading.Location = New System.Drawing.Point(663, 263)
        Me.cboFeedingSheet_AltColumnShading.Margin = New System.Windows.Forms.Padding(3, 14, 3, 3)
        Me.cboFeedingSheet_AltColumnShading.Name = "cboFeedingSheet_AltColumnShading"
        Me.cboFeedingSheet_AltColumnShading.Size = New System.Drawing.Size(114, 21)
        Me.cboFeedingSheet_AltColumnShading.TabIndex = 129
        Me.cboFeedingSheet_AltColumnShading.Visible = False
        '
        'lblSpanishFeedingSheets
        '
        Me.lblSpanishFeedingSheets.AutoSize = True
        Me.tlpRecipes.SetColumnSpan(Me.lblSpanishFeedingSheets, 6)
        Me.lblSpanishFeedingSheets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSpanishFeedingSheets.Location = New System.Drawing.Point(388, 310)
        Me.lblSpanishFeedingSheets.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSpanishFeedingSheets.Name = "lblSpanishFeedingSheets"
        Me.lblSpanishFeedingSheets.Size = New System.Drawing.Size(324, 39)
        Me.lblSpanishFeedingSheets.TabIndex = 136
        Me.lblSpanishFeedingSheets.Text = "Print Feeding Sheets in Spanish"
        Me.lblSpanishFeedingSheets.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSpanishFeedingSheets.Visible = False
        '
        'lblShowSnapshotColumns
        '
        Me.lblShowSnapshotColumns.AutoSize = True
        Me.tlpRecipes.SetColumnSpan(Me.lblShowSnapshotColumns, 6)
        Me.lblShowSnapshotColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblShowSnapshotColumns.Location = New System.Drawing.Point(388, 368)
        Me.lblShowSnapshotColumns.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShowSnapshotColumns.Name = "lblShowSnapshotColumns"
        Me.lblShowSnapshotColumns.Size = New System.Drawing.Size(324, 39)
        Me.lblShowSnapshotColumns.TabIndex = 138
        Me.lblShowSnapshotColumns.Text = "Show Snapshot Column(s)"
        Me.lblShowSnapshotColumns.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblShowSnapshotColumns.Visible = False
        '
        'lblConfirmSanpshotWorkingSwitch
        '
        Me.lblConfirmSanpshotWorkingSwitch.AutoSize = True
        Me.tlpRecipes.SetColumnSpan(Me.lblConfirmSanpshotWorkingSwitch, 6)
        Me.lblConfirmSanpshotWorkingSwitch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblConfirmSanpshotWorkingSwitch.Location = New System.Drawing.Point(388, 426)
        Me.lblConfirmSanpshotWorkingSwitch.Margin = New System.Windows.Forms.Padding(3)
        Me.lblConfirmSanpshotWorkingSwitch.Name = "lblConfirmSanpshotWorkingSwitch"
        Me.lblConfirmSanpshotWorkingSwitch.Size = New System.Drawing.Size(324, 39)
        Me.lblConfirmSanpshotWorkingSwitch.TabIndex = 139
        Me.lblConfirmSanpshotWorkingSwitch.Text = "Confirm Transfers Between Snapshots and Working Columns"
        Me.lblConfirmSanpshotWorkingSwitch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblConfirmSanpshotWorkingSwitch.Visible = False
        '
        'grpRationAmountColumns
        '
        Me.tlpRecipes.SetColumnSpan(Me.grpRationAmountColumns, 7)
        Me.grpRationAmountColumns.Controls.Add(Me.tlpRationAmountColumns)
        Me.grpRationAmountColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpRationAmountColumns.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.grpRationAmountColumns.Location = New System.Drawing.Point(2, 69)
        Me.grpRationAmountColumns.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.grpRationAmountColumns.Name = "grpRationAmountColumns"
        Me.grpRationAmountColumns.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.tlpRecipes.SetRowSpan(Me.grpRationAmountColumns, 2)
        Me.grpRationAmountColumns.Size = New System.Drawing.Size(381, 95)
        Me.grpRationAmountColumns.TabIndex = 140
        Me.grpRationAmountColumns.TabStop = False
        Me.grpRationAmountColumns.Text = "Ration Amount Columns"
        Me.grpRationAmountColumns.Visible = False
        '
        'tlpRationAmountColumns
        '
        Me.tlpRationAmountColumns.ColumnCount = 5
        Me.tlpRationAmountColumns.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpRationAmountColumns.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tlpRationAmountColumns.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpRationAmountColumns.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tlpRationAmountColumns.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpRationAmountColumns.Controls.Add(Me.chkShowAFJalnenex, 1, 3)
        Me.tlpRationAmountColumns.Controls.Add(Me.chkShowDMJalnenex, 1, 1)
        Me.tlpRationAmountColumns.Controls.Add(Me.chkShowDMPers, 3, 1)
        Me.tlpRationAmountColumns.Controls.Add(Me.chkShowAFPers, 3, 3)
        Me.tlpRationAmountColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRationAmountColumns.Location = New System.Drawing.Point(2, 17)
        Me.tlpRationAmountColumns.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.tlpRationAmountColumns.Name = "tlpRationAmountColumns"
        Me.tlpRationAmountColumns.RowCount = 5
        Me.tlpRationAmountColumns.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpRationAmountColumns.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpRationAmountColumns.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpRationAmountColumns.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpRationAmountColumns.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpRationAmountColumns.Size = New System.Drawing.Size(377, 77)
        Me.tlpRationAmountColumns.TabIndex = 0
        '
        'chkShowAFJalnenex
        '
        Me.chkShowAFJalnenex.AutoSize = True
        Me.chkShowAFJalnenex.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowAFJalnenex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowAFJalnenex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chkShowAFJalnenex.Location = New System.Drawing.Point(61, 46)
        Me.chkShowAFJalnenex.Name = "chkShowAFJalnenex"
        Me.chkShowAFJalnenex.Size = New System.Drawing.Size(94, 17)
        Me.chkShowAFJalnenex.TabIndex = 48
        Me.chkShowAFJalnenex.Text = "As-Fed"
        Me.chkShowAFJalnenex.UseVisualStyleBackColor = True
        '
        'chkShowDMJalnenex
        '
        Me.chkShowDMJalnenex.AutoSize = True
        Me.chkShowDMJalnenex.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowDMJalnenex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowDMJalnenex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chkShowDMJalnenex.Location = New System.Drawing.Point(61, 13)
        Me.chkShowDMJalnenex.Name = "chkShowDMJalnenex"
        Me.chkShowDMJalnenex.Size = New System.Drawing.Size(94, 17)
        Me.chkShowDMJalnenex.TabIndex = 47
        Me.chkShowDMJalnenex.Text = "Dry Matter"
        Me.chkShowDMJalnenex.UseVisualStyleBackColor = True
        '
        'chkShowDMPers
        '
        Me.chkShowDMPers.AutoSize = True
        Me.chkShowDMPers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowDMPers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowDMPers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chkShowDMPers.Location = New System.Drawing.Point(220, 13)
        Me.chkShowDMPers.Name = "chkShowDMPers"
        Me.chkShowDMPers.Size = New System.Drawing.Size(94, 17)
        Me.chkShowDMPers.TabIndex = 46
        Me.chkShowDMPers.Text = "% Dry Matter"
        Me.chkShowDMPers.UseVisualStyleBackColor = True
        '
        'chkShowAFPers
        '
        Me.chkShowAFPers.AutoSize = True
        Me.chkShowAFPers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowAFPers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowAFPers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chkShowAFPers.Location = New System.Drawing.Point(220, 46)
        Me.chkShowAFPers.Name = "chkShowAFPers"
        Me.chkShowAFPers.Size = New System.Drawing.Size(94, 17)
        Me.chkShowAFPers.TabIndex = 45
        Me.chkShowAFPers.Text = "% As-Fed"
        Me.chkShowAFPers.UseVisualStyleBackColor = True
        '
        'grpRationShots
        '
        Me.tlpRecipes.SetColumnSpan(Me.grpRationShots, 7)
        Me.grpRationShots.Controls.Add(Me.tlp_RationShots)
        Me.grpRationShots.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpRationShots.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!)
        Me.grpRationShots.Location = New System.Drawing.Point(2, 192)
        Me.grpRationShots.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.grpRationShots.Name = "grpRationShots"
        Me.grpRationShots.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.tlpRecipes.SetRowSpan(Me.grpRationShots, 7)
        Me.grpRationShots.Size = New System.Drawing.Size(381, 217)
        Me.grpRationShots.TabIndex = 141
        Me.grpRationShots.TabStop = False
        Me.grpRationShots.Text = "Ration Shots"
        Me.grpRationShots.Visible = False
        '
        'tlp_RationShots
        '
        Me.tlp_RationShots.ColumnCount = 3
        Me.tlp_RationShots.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.tlp_RationShots.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.tlp_RationShots.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.tlp_RationShots.Controls.Add(Me.lblUpdateRS_Feeds, 0, 4)
        Me.tlp_RationShots.Controls.Add(Me.chkUpdateRS_Feeds, 2, 4)
        Me.tlp_RationShots.Controls.Add(Me.lblShowRationShotsWarning, 0, 2)
        Me.tlp_RationShots.Controls.Add(Me.chkShowRationShotsWarning, 2, 2)
        Me.tlp_RationShots.Controls.Add(Me.chkAutoCreateFirstRationShot, 2, 0)
        Me.tlp_RationShots.Controls.Add(Me.lblAutoCreateFirstRationShot, 0, 0)
        Me.tlp_RationShots.Controls.Add(Me.lblRationShotSound, 0, 6)
        Me.tlp_RationShots.Controls.Add(Me.cboRationShotSound, 1, 6)
        Me.tlp_RationShots.Controls.Add(Me.btnPlayRationShotSound, 0, 8)
        Me.tlp_RationShots.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_RationShots.Location = New System.Drawing.Point(2, 17)
        Me.tlp_RationShots.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.tlp_RationShots.Name = "tlp_RationShots"
        Me.tlp_RationShots.RowCount = 9
        Me.tlp_RationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlp_RationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlp_RationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlp_RationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlp_RationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlp_RationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlp_RationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp_RationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlp_RationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlp_RationShots.Size = New System.Drawing.Size(377, 199)
        Me.tlp_RationShots.TabIndex = 0
        '
        'lblUpdateRS_Feeds
        '
        Me.lblUpdateRS_Feeds.AutoSize = True
        Me.tlp_RationShots.SetColumnSpan(Me.lblUpdateRS_Feeds, 2)
        Me.lblUpdateRS_Feeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUpdateRS_Feeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.lblUpdateRS_Feeds.Location = New System.Drawing.Point(3, 87)
        Me.lblUpdateRS_Feeds.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblUpdateRS_Feeds.Name = "lblUpdateRS_Feeds"
        Me.lblUpdateRS_Feeds.Size = New System.Drawing.Size(312, 15)
        Me.lblUpdateRS_Feeds.TabIndex = 140
        Me.lblUpdateRS_Feeds.Text = "Update Feed Edits On Ration Shots"
        Me.lblUpdateRS_Feeds.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkUpdateRS_Feeds
        '
        Me.chkUpdateRS_Feeds.AutoSize = True
        Me.chkUpdateRS_Feeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkUpdateRS_Feeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpdateRS_Feeds.Location = New System.Drawing.Point(322, 88)
        Me.chkUpdateRS_Feeds.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.chkUpdateRS_Feeds.Name = "chkUpdateRS_Feeds"
        Me.chkUpdateRS_Feeds.Size = New System.Drawing.Size(51, 13)
        Me.chkUpdateRS_Feeds.TabIndex = 139
        Me.chkUpdateRS_Feeds.UseVisualStyleBackColor = True
        '
        'lblShowRationShotsWarning
        '
        Me.lblShowRationShotsWarning.AutoSize = True
        Me.tlp_RationShots.SetColumnSpan(Me.lblShowRationShotsWarning, 2)
        Me.lblShowRationShotsWarning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblShowRationShotsWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.lblShowRationShotsWarning.Location = New System.Drawing.Point(3, 46)
        Me.lblShowRationShotsWarning.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblShowRationShotsWarning.Name = "lblShowRationShotsWarning"
        Me.lblShowRationShotsWarning.Size = New System.Drawing.Size(312, 15)
        Me.lblShowRationShotsWarning.TabIndex = 138
        Me.lblShowRationShotsWarning.Text = "Show Ration Shots Loss Warning" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblShowRationShotsWarning.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkShowRationShotsWarning
        '
        Me.chkShowRationShotsWarning.AutoSize = True
        Me.chkShowRationShotsWarning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowRationShotsWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowRationShotsWarning.Location = New System.Drawing.Point(322, 47)
        Me.chkShowRationShotsWarning.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.chkShowRationShotsWarning.Name = "chkShowRationShotsWarning"
        Me.chkShowRationShotsWarning.Size = New System.Drawing.Size(51, 13)
        Me.chkShowRationShotsWarning.TabIndex = 137
        Me.chkShowRationShotsWarning.UseVisualStyleBackColor = True
        '
        'chkAutoCreateFirstRationShot
        '
        Me.chkAutoCreateFirstRationShot.AutoSize = True
        Me.chkAutoCreateFirstRationShot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoCreateFirstRationShot.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoCreateFirstRationShot.Location = New System.Drawing.Point(321, 6)
        Me.chkAutoCreateFirstRationShot.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.chkAutoCreateFirstRationShot.Name = "chkAutoCreateFirstRationShot"
        Me.chkAutoCreateFirstRationShot.Size = New System.Drawing.Size(53, 14)
        Me.chkAutoCreateFirstRationShot.TabIndex = 136
        Me.chkAutoCreateFirstRationShot.UseVisualStyleBackColor = True
        '
        'lblAutoCreateFirstRationShot
        '
        Me.lblAutoCreateFirstRationShot.AutoSize = True
        Me.tlp_RationShots.SetColumnSpan(Me.lblAutoCreateFirstRationShot, 2)
        Me.lblAutoCreateFirstRationShot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAutoCreateFirstRationShot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoCreateFirstRationShot.Location = New System.Drawing.Point(3, 5)
        Me.lblAutoCreateFirstRationShot.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblAutoCreateFirstRationShot.Name = "lblAutoCreateFirstRationShot"
        Me.lblAutoCreateFirstRationShot.Size = New System.Drawing.Size(312, 15)
        Me.lblAutoCreateFirstRationShot.TabIndex = 135
        Me.lblAutoCreateFirstRationShot.Text = "Automatically Create First Ration Shot"
        Me.lblAutoCreateFirstRationShot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRationShotSound
        '
        Me.lblRationShotSound.AutoSize = True
        Me.lblRationShotSound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRationShotSound.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRationShotSound.Location = New System.Drawing.Point(4, 129)
        Me.lblRationShotSound.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblRationShotSound.Name = "lblRationShotSound"
        Me.lblRationShotSound.Size = New System.Drawing.Size(199, 16)
        Me.lblRationShotSound.TabIndex = 125
        Me.lblRationShotSound.Text = "Ration Shot Sound"
        Me.lblRationShotSound.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRationShotSound
        '
        Me.tlp_RationShots.SetColumnSpan(Me.cboRationShotSound, 2)
        Me.cboRationShotSound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboRationShotSound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRationShotSound.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRationShotSound.FormattingEnabled = True
        Me.cboRationShotSound.Location = New System.Drawing.Point(211, 127)
        Me.cboRationShotSound.Margin = New System.Windows.Forms.Padding(4, 4, 10, 4)
        Me.cboRationShotSound.Name = "cboRationShotSound"
        Me.cboRationShotSound.Size = New System.Drawing.Size(156, 21)
        Me.cboRationShotSound.TabIndex = 124
        '
        'btnPlayRationShotSound
        '
        Me.tlp_RationShots.SetColumnSpan(Me.btnPlayRationShotSound, 3)
        Me.btnPlayRationShotSound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlayRationShotSound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnPlayRationShotSound.Location = New System.Drawing.Point(23, 171)
        Me.btnPlayRationShotSound.Margin = New System.Windows.Forms.Padding(23, 4, 23, 4)
        Me.btnPlayRationShotSound.Name = "btnPlayRationShotSound"
        Me.btnPlayRationShotSound.Size = New System.Drawing.Size(331, 24)
        Me.btnPlayRationShotSound.TabIndex = 123
        Me.btnPlayRationShotSound.Text = "Play Sound"
        Me.btnPlayRationShotSound.UseVisualStyleBackColor = True
        '
        'lblRecipes_Max_Feed_Length
        '
        Me.lblRecipes_Max_Feed_Length.AutoSize = True
        Me.tlpRecipes.SetColumnSpan(Me.lblRecipes_Max_Feed_Length, 7)
        Me.lblRecipes_Max_Feed_Length.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRecipes_Max_Feed_Length.Location = New System.Drawing.Point(3, 471)
        Me.lblRecipes_Max_Feed_Length.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRecipes_Max_Feed_Length.Name = "lblRecipes_Max_Feed_Length"
        Me.lblRecipes_Max_Feed_Length.Size = New System.Drawing.Size(379, 26)
        Me.lblRecipes_Max_Feed_Length.TabIndex = 144
        Me.lblRecipes_Max_Feed_Length.Text = "Maximum Ration Grid Feed Name Length"
        Me.lblRecipes_Max_Feed_Length.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRecipes_Max_Feed_Length.Visible = False
        '
        'nudRecipes_Max_Feed_Length
        '
        Me.tlpRecipes.SetColumnSpan(Me.nudRecipes_Max_Feed_Length, 3)
        Me.nudRecipes_Max_Feed_Length.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudRecipes_Max_Feed_Length.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudRecipes_Max_Feed_Length.Location = New System.Drawing.Point(127, 501)
        Me.nudRecipes_Max_Feed_Length.Margin = New System.Windows.Forms.Padding(17, 1, 17, 1)
        Me.nudRecipes_Max_Feed_Length.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.nudRecipes_Max_Feed_Length.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudRecipes_Max_Feed_Length.Name = "nudRecipes_Max_Feed_Length"
        Me.nudRecipes_Max_Feed_Length.Size = New System.Drawing.Size(131, 23)
        Me.nudRecipes_Max_Feed_Length.TabIndex = 145
        Me.nudRecipes_Max_Feed_Length.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudRecipes_Max_Feed_Length.Value = New Decimal(New Integer() {80, 0, 0, 0})
        Me.nudRecipes_Max_Feed_Length.Visible = False
        '
        'stiRecipesSettings
        '
        Me.stiRecipesSettings.AttachedControl = Me.SuperTabControlPanel9
        Me.stiRecipesSettings.GlobalItem = False
        Me.stiRecipesSettings.Name = "stiRecipesSettings"
        Me.stiRecipesSettings.Text = "Recipe Screen Settings"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.tlpFeedPasswords)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel5.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(538, 523)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.stiFeedPasswords
        '
        'tlpFeedPasswords
        '
        Me.tlpFeedPasswords.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpFeedPasswords.ColumnCount = 12
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333332!))
        Me.tlpFeedPasswords.Controls.Add(Me.lblFeedPasswords, 0, 8)
        Me.tlpFeedPasswords.Controls.Add(Me.lblPrimaryFeedPassword, 0, 0)
        Me.tlpFeedPasswords.Controls.Add(Me.txtPrimaryFeedPassword, 0, 1)
        Me.tlpFeedPasswords.Controls.Add(Me.chkUsePrimaryAsDefault, 0, 2)
        Me.tlpFeedPasswords.Controls.Add(Me.lblGlobalPassword, 1, 4)
        Me.tlpFeedPasswords.Controls.Add(Me.lblGlobalPasswordInfo, 2, 5)
        Me.tlpFeedPasswords.Controls.Add(Me.btnSetGlobalPassword, 1, 6)
        Me.tlpFeedPasswords.Controls.Add(Me.btnClearGlobalPassword, 6, 6)
        Me.tlpFeedPasswords.Controls.Add(Me.btnSetPrimaryFeedPassword, 7, 0)
        Me.tlpFeedPasswords.Controls.Add(Me.btnClearPrimaryFeedPassword, 7, 1)
        Me.tlpFeedPasswords.Controls.Add(Me.lstFeedPasswords, 0, 9)
        Me.tlpFeedPasswords.Controls.Add(Me.btnShowHidePasswords, 6, 9)
        Me.tlpFeedPasswords.Controls.Add(Me.btnAddFeedPassword, 6, 11)
        Me.tlpFeedPasswords.Controls.Add(Me.btnRemoveFeedPassword, 6, 12)
        Me.tlpFeedPasswords.Controls.Add(Me.btnMakePrimary, 6, 13)
        Me.tlpFeedPasswords.Controls.Add(Me.lblUsePrimaryAsDefault, 1, 2)
        Me.tlpFeedPasswords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFeedPasswords.Location = New System.Drawing.Point(0, 0)
        Me.tlpFeedPasswords.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpFeedPasswords.Name = "tlpFeedPasswords"
        Me.tlpFeedPasswords.RowCount = 16
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
    End Sub

End Class
