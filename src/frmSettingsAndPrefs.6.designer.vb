Partial Class frmSettingsAndPrefs
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettingsAndPrefs))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpFeedPasswords.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpFeedPasswords.Size = New System.Drawing.Size(538, 523)
        Me.tlpFeedPasswords.TabIndex = 0
        '
        'lblFeedPasswords
        '
        Me.lblFeedPasswords.AutoSize = True
        Me.tlpFeedPasswords.SetColumnSpan(Me.lblFeedPasswords, 6)
        Me.lblFeedPasswords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeedPasswords.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeedPasswords.Location = New System.Drawing.Point(5, 246)
        Me.lblFeedPasswords.Margin = New System.Windows.Forms.Padding(5)
        Me.lblFeedPasswords.Name = "lblFeedPasswords"
        Me.lblFeedPasswords.Size = New System.Drawing.Size(254, 39)
        Me.lblFeedPasswords.TabIndex = 19
        Me.lblFeedPasswords.Text = "Feed Passwords List"
        Me.lblFeedPasswords.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPrimaryFeedPassword
        '
        Me.lblPrimaryFeedPassword.AutoSize = True
        Me.tlpFeedPasswords.SetColumnSpan(Me.lblPrimaryFeedPassword, 7)
        Me.lblPrimaryFeedPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPrimaryFeedPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimaryFeedPassword.Location = New System.Drawing.Point(4, 4)
        Me.lblPrimaryFeedPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.lblPrimaryFeedPassword.Name = "lblPrimaryFeedPassword"
        Me.lblPrimaryFeedPassword.Size = New System.Drawing.Size(300, 24)
        Me.lblPrimaryFeedPassword.TabIndex = 10
        Me.lblPrimaryFeedPassword.Text = "Primary Feed Password"
        Me.lblPrimaryFeedPassword.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPrimaryFeedPassword
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.txtPrimaryFeedPassword, 7)
        Me.txtPrimaryFeedPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPrimaryFeedPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrimaryFeedPassword.Location = New System.Drawing.Point(7, 36)
        Me.txtPrimaryFeedPassword.Margin = New System.Windows.Forms.Padding(7, 4, 7, 4)
        Me.txtPrimaryFeedPassword.Name = "txtPrimaryFeedPassword"
        Me.txtPrimaryFeedPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPrimaryFeedPassword.Size = New System.Drawing.Size(294, 26)
        Me.txtPrimaryFeedPassword.TabIndex = 11
        Me.txtPrimaryFeedPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkUsePrimaryAsDefault
        '
        Me.chkUsePrimaryAsDefault.AutoSize = True
        Me.chkUsePrimaryAsDefault.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUsePrimaryAsDefault.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkUsePrimaryAsDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsePrimaryAsDefault.Location = New System.Drawing.Point(4, 70)
        Me.chkUsePrimaryAsDefault.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.chkUsePrimaryAsDefault.Name = "chkUsePrimaryAsDefault"
        Me.chkUsePrimaryAsDefault.Size = New System.Drawing.Size(36, 22)
        Me.chkUsePrimaryAsDefault.TabIndex = 14
        Me.chkUsePrimaryAsDefault.UseVisualStyleBackColor = True
        '
        'lblGlobalPassword
        '
        Me.lblGlobalPassword.AutoSize = True
        Me.tlpFeedPasswords.SetColumnSpan(Me.lblGlobalPassword, 10)
        Me.lblGlobalPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGlobalPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGlobalPassword.Location = New System.Drawing.Point(48, 121)
        Me.lblGlobalPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.lblGlobalPassword.Name = "lblGlobalPassword"
        Me.lblGlobalPassword.Size = New System.Drawing.Size(432, 24)
        Me.lblGlobalPassword.TabIndex = 15
        Me.lblGlobalPassword.Text = "Global Password"
        Me.lblGlobalPassword.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGlobalPasswordInfo
        '
        Me.lblGlobalPasswordInfo.AutoSize = True
        Me.tlpFeedPasswords.SetColumnSpan(Me.lblGlobalPasswordInfo, 8)
        Me.lblGlobalPasswordInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGlobalPasswordInfo.Location = New System.Drawing.Point(92, 153)
        Me.lblGlobalPasswordInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.lblGlobalPasswordInfo.Name = "lblGlobalPasswordInfo"
        Me.lblGlobalPasswordInfo.Size = New System.Drawing.Size(344, 24)
        Me.lblGlobalPasswordInfo.TabIndex = 16
        Me.lblGlobalPasswordInfo.Text = "No Global Password Set"
        Me.lblGlobalPasswordInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSetGlobalPassword
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.btnSetGlobalPassword, 5)
        Me.btnSetGlobalPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSetGlobalPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetGlobalPassword.Location = New System.Drawing.Point(44, 185)
        Me.btnSetGlobalPassword.Margin = New System.Windows.Forms.Padding(0, 4, 4, 4)
        Me.btnSetGlobalPassword.Name = "btnSetGlobalPassword"
        Me.btnSetGlobalPassword.Size = New System.Drawing.Size(216, 24)
        Me.btnSetGlobalPassword.TabIndex = 17
        Me.btnSetGlobalPassword.Text = "Set Global Password"
        Me.btnSetGlobalPassword.UseVisualStyleBackColor = True
        '
        'btnClearGlobalPassword
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.btnClearGlobalPassword, 5)
        Me.btnClearGlobalPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClearGlobalPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearGlobalPassword.Location = New System.Drawing.Point(268, 185)
        Me.btnClearGlobalPassword.Margin = New System.Windows.Forms.Padding(4, 4, 0, 4)
        Me.btnClearGlobalPassword.Name = "btnClearGlobalPassword"
        Me.btnClearGlobalPassword.Size = New System.Drawing.Size(216, 24)
        Me.btnClearGlobalPassword.TabIndex = 18
        Me.btnClearGlobalPassword.Text = "Clear Global Password"
        Me.btnClearGlobalPassword.UseVisualStyleBackColor = True
        '
        'btnSetPrimaryFeedPassword
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.btnSetPrimaryFeedPassword, 5)
        Me.btnSetPrimaryFeedPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSetPrimaryFeedPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetPrimaryFeedPassword.Location = New System.Drawing.Point(309, 4)
        Me.btnSetPrimaryFeedPassword.Margin = New System.Windows.Forms.Padding(1, 4, 4, 4)
        Me.btnSetPrimaryFeedPassword.Name = "btnSetPrimaryFeedPassword"
        Me.btnSetPrimaryFeedPassword.Size = New System.Drawing.Size(225, 24)
        Me.btnSetPrimaryFeedPassword.TabIndex = 12
        Me.btnSetPrimaryFeedPassword.Text = "Set Primary Password"
        Me.btnSetPrimaryFeedPassword.UseVisualStyleBackColor = True
        '
        'btnClearPrimaryFeedPassword
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.btnClearPrimaryFeedPassword, 5)
        Me.btnClearPrimaryFeedPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClearPrimaryFeedPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearPrimaryFeedPassword.Location = New System.Drawing.Point(309, 36)
        Me.btnClearPrimaryFeedPassword.Margin = New System.Windows.Forms.Padding(1, 4, 4, 4)
        Me.btnClearPrimaryFeedPassword.Name = "btnClearPrimaryFeedPassword"
        Me.btnClearPrimaryFeedPassword.Size = New System.Drawing.Size(225, 24)
        Me.btnClearPrimaryFeedPassword.TabIndex = 13
        Me.btnClearPrimaryFeedPassword.Text = "Clear Primary Password"
        Me.btnClearPrimaryFeedPassword.UseVisualStyleBackColor = True
        '
        'lstFeedPasswords
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.lstFeedPasswords, 6)
        Me.lstFeedPasswords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFeedPasswords.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFeedPasswords.FormattingEnabled = True
        Me.lstFeedPasswords.Location = New System.Drawing.Point(3, 293)
        Me.lstFeedPasswords.Name = "lstFeedPasswords"
        Me.tlpFeedPasswords.SetRowSpan(Me.lstFeedPasswords, 6)
        Me.lstFeedPasswords.Size = New System.Drawing.Size(258, 206)
        Me.lstFeedPasswords.TabIndex = 20
        '
        'btnShowHidePasswords
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.btnShowHidePasswords, 6)
        Me.btnShowHidePasswords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShowHidePasswords.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowHidePasswords.Location = New System.Drawing.Point(268, 294)
        Me.btnShowHidePasswords.Margin = New System.Windows.Forms.Padding(4)
        Me.btnShowHidePasswords.Name = "btnShowHidePasswords"
        Me.btnShowHidePasswords.Size = New System.Drawing.Size(266, 37)
        Me.btnShowHidePasswords.TabIndex = 21
        Me.btnShowHidePasswords.Text = "View Passwords"
        Me.btnShowHidePasswords.UseVisualStyleBackColor = True
        '
        'btnAddFeedPassword
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.btnAddFeedPassword, 6)
        Me.btnAddFeedPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAddFeedPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddFeedPassword.Location = New System.Drawing.Point(268, 355)
        Me.btnAddFeedPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAddFeedPassword.Name = "btnAddFeedPassword"
        Me.btnAddFeedPassword.Size = New System.Drawing.Size(266, 37)
        Me.btnAddFeedPassword.TabIndex = 22
        Me.btnAddFeedPassword.Text = "Add Password"
        Me.btnAddFeedPassword.UseVisualStyleBackColor = True
        '
        'btnRemoveFeedPassword
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.btnRemoveFeedPassword, 6)
        Me.btnRemoveFeedPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRemoveFeedPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveFeedPassword.Location = New System.Drawing.Point(268, 400)
        Me.btnRemoveFeedPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRemoveFeedPassword.Name = "btnRemoveFeedPassword"
        Me.btnRemoveFeedPassword.Size = New System.Drawing.Size(266, 37)
        Me.btnRemoveFeedPassword.TabIndex = 23
        Me.btnRemoveFeedPassword.Text = "Remove Selected Password"
        Me.btnRemoveFeedPassword.UseVisualStyleBackColor = True
        '
        'btnMakePrimary
        '
        Me.tlpFeedPasswords.SetColumnSpan(Me.btnMakePrimary, 6)
        Me.btnMakePrimary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMakePrimary.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMakePrimary.Location = New System.Drawing.Point(268, 445)
        Me.btnMakePrimary.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMakePrimary.Name = "btnMakePrimary"
        Me.btnMakePrimary.Size = New System.Drawing.Size(266, 37)
        Me.btnMakePrimary.TabIndex = 24
        Me.btnMakePrimary.Text = "Set Selected to Primary"
        Me.btnMakePrimary.UseVisualStyleBackColor = True
        '
        'lblUsePrimaryAsDefault
        '
        Me.lblUsePrimaryAsDefault.AutoSize = True
        Me.tlpFeedPasswords.SetColumnSpan(Me.lblUsePrimaryAsDefault, 11)
        Me.lblUsePrimaryAsDefault.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUsePrimaryAsDefault.Location = New System.Drawing.Point(48, 68)
        Me.lblUsePrimaryAsDefault.Margin = New System.Windows.Forms.Padding(4)
        Me.lblUsePrimaryAsDefault.Name = "lblUsePrimaryAsDefault"
        Me.lblUsePrimaryAsDefault.Size = New System.Drawing.Size(486, 24)
        Me.lblUsePrimaryAsDefault.TabIndex = 25
        Me.lblUsePrimaryAsDefault.Text = "Use Primary Feed Password by Default"
        Me.lblUsePrimaryAsDefault.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stiFeedPasswords
        '
        Me.stiFeedPasswords.AttachedControl = Me.SuperTabControlPanel5
        Me.stiFeedPasswords.GlobalItem = False
        Me.stiFeedPasswords.Name = "stiFeedPasswords"
        Me.stiFeedPasswords.Text = "Feed Passwords"
        Me.stiFeedPasswords.Visible = False
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.tlpFeedsSettings)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel7.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(538, 523)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.stiFeedsSettings
        '
        'tlpFeedsSettings
        '
        Me.tlpFeedsSettings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpFeedsSettings.ColumnCount = 1
        Me.tlpFeedsSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpFeedsSettings.Controls.Add(Me.chkAutoCompute_CHO_B3_kd_Rates, 0, 11)
        Me.tlpFeedsSettings.Controls.Add(Me.chkAutoUpdateOptFCs, 0, 9)
        Me.tlpFeedsSettings.Controls.Add(Me.chkShowLastUpdateDateColumn, 0, 7)
        Me.tlpFeedsSettings.Controls.Add(Me.chkConfirmFeedUnlocking, 0, 1)
        Me.tlpFeedsSettings.Controls.Add(Me.chkAutoOverwriteExistingFeeds, 0, 5)
        Me.tlpFeedsSettings.Controls.Add(Me.chkConfirmFeedRemoval, 0, 3)
        Me.tlpFeedsSettings.Controls.Add(Me.chkFeeds_Show_Complete_Feed_ID, 0, 13)
        Me.tlpFeedsSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFeedsSettings.Location = New System.Drawing.Point(0, 0)
        Me.tlpFeedsSettings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpFeedsSettings.Name = "tlpFeedsSettings"
        Me.tlpFeedsSettings.RowCount = 16
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpFeedsSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpFeedsSettings.Size = New System.Drawing.Size(538, 523)
        Me.tlpFeedsSettings.TabIndex = 0
        '
        'chkAutoCompute_CHO_B3_kd_Rates
        '
        Me.chkAutoCompute_CHO_B3_kd_Rates.AutoSize = True
        Me.chkAutoCompute_CHO_B3_kd_Rates.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoCompute_CHO_B3_kd_Rates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoCompute_CHO_B3_kd_Rates.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoCompute_CHO_B3_kd_Rates.Location = New System.Drawing.Point(19, 310)
        Me.chkAutoCompute_CHO_B3_kd_Rates.Margin = New System.Windows.Forms.Padding(19, 4, 19, 4)
        Me.chkAutoCompute_CHO_B3_kd_Rates.Name = "chkAutoCompute_CHO_B3_kd_Rates"
        Me.chkAutoCompute_CHO_B3_kd_Rates.Size = New System.Drawing.Size(500, 24)
        Me.chkAutoCompute_CHO_B3_kd_Rates.TabIndex = 126
        Me.chkAutoCompute_CHO_B3_kd_Rates.Text = "Automatically Compute CHO-B3 kd Rates"
        Me.chkAutoCompute_CHO_B3_kd_Rates.UseVisualStyleBackColor = True
        '
        'chkAutoUpdateOptFCs
        '
        Me.chkAutoUpdateOptFCs.AutoSize = True
        Me.chkAutoUpdateOptFCs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoUpdateOptFCs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoUpdateOptFCs.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoUpdateOptFCs.Location = New System.Drawing.Point(19, 252)
        Me.chkAutoUpdateOptFCs.Margin = New System.Windows.Forms.Padding(19, 4, 19, 4)
        Me.chkAutoUpdateOptFCs.Name = "chkAutoUpdateOptFCs"
        Me.chkAutoUpdateOptFCs.Size = New System.Drawing.Size(500, 24)
        Me.chkAutoUpdateOptFCs.TabIndex = 125
        Me.chkAutoUpdateOptFCs.Text = "Automatically Update Optimizer Feed Costs When Feed Costs Change"
        Me.chkAutoUpdateOptFCs.UseVisualStyleBackColor = True
        '
        'chkShowLastUpdateDateColumn
        '
        Me.chkShowLastUpdateDateColumn.AutoSize = True
        Me.chkShowLastUpdateDateColumn.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowLastUpdateDateColumn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowLastUpdateDateColumn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowLastUpdateDateColumn.Location = New System.Drawing.Point(19, 194)
        Me.chkShowLastUpdateDateColumn.Margin = New System.Windows.Forms.Padding(19, 4, 19, 4)
        Me.chkShowLastUpdateDateColumn.Name = "chkShowLastUpdateDateColumn"
        Me.chkShowLastUpdateDateColumn.Size = New System.Drawing.Size(500, 24)
        Me.chkShowLastUpdateDateColumn.TabIndex = 124
        Me.chkShowLastUpdateDateColumn.Text = "Show Last Update Date Columns (Expanded Option Only)"
        Me.chkShowLastUpdateDateColumn.UseVisualStyleBackColor = True
        '
        'chkConfirmFeedUnlocking
        '
        Me.chkConfirmFeedUnlocking.AutoSize = True
        Me.chkConfirmFeedUnlocking.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConfirmFeedUnlocking.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkConfirmFeedUnlocking.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirmFeedUnlocking.Location = New System.Drawing.Point(19, 20)
        Me.chkConfirmFeedUnlocking.Margin = New System.Windows.Forms.Padding(19, 4, 19, 4)
        Me.chkConfirmFeedUnlocking.Name = "chkConfirmFeedUnlocking"
        Me.chkConfirmFeedUnlocking.Size = New System.Drawing.Size(500, 24)
        Me.chkConfirmFeedUnlocking.TabIndex = 123
        Me.chkConfirmFeedUnlocking.Text = "Confirm Feed Unlocking"
        Me.chkConfirmFeedUnlocking.UseVisualStyleBackColor = True
        '
        'chkAutoOverwriteExistingFeeds
        '
        Me.chkAutoOverwriteExistingFeeds.AutoSize = True
        Me.chkAutoOverwriteExistingFeeds.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoOverwriteExistingFeeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoOverwriteExistingFeeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoOverwriteExistingFeeds.Location = New System.Drawing.Point(19, 136)
        Me.chkAutoOverwriteExistingFeeds.Margin = New System.Windows.Forms.Padding(19, 4, 19, 4)
        Me.chkAutoOverwriteExistingFeeds.Name = "chkAutoOverwriteExistingFeeds"
        Me.chkAutoOverwriteExistingFeeds.Size = New System.Drawing.Size(500, 24)
        Me.chkAutoOverwriteExistingFeeds.TabIndex = 122
        Me.chkAutoOverwriteExistingFeeds.Text = "Automatically Overwrite Existing Feeds on Transfer"
        Me.chkAutoOverwriteExistingFeeds.UseVisualStyleBackColor = True
        '
        'chkConfirmFeedRemoval
        '
        Me.chkConfirmFeedRemoval.AutoSize = True
        Me.chkConfirmFeedRemoval.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConfirmFeedRemoval.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkConfirmFeedRemoval.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirmFeedRemoval.Location = New System.Drawing.Point(19, 78)
        Me.chkConfirmFeedRemoval.Margin = New System.Windows.Forms.Padding(19, 4, 19, 4)
        Me.chkConfirmFeedRemoval.Name = "chkConfirmFeedRemoval"
        Me.chkConfirmFeedRemoval.Size = New System.Drawing.Size(500, 24)
        Me.chkConfirmFeedRemoval.TabIndex = 120
        Me.chkConfirmFeedRemoval.Text = "Confirm Feed Removal"
        Me.chkConfirmFeedRemoval.UseVisualStyleBackColor = True
        '
        'chkFeeds_Show_Complete_Feed_ID
        '
        Me.chkFeeds_Show_Complete_Feed_ID.AutoSize = True
        Me.chkFeeds_Show_Complete_Feed_ID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFeeds_Show_Complete_Feed_ID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkFeeds_Show_Complete_Feed_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.chkFeeds_Show_Complete_Feed_ID.Location = New System.Drawing.Point(19, 374)
        Me.chkFeeds_Show_Complete_Feed_ID.Margin = New System.Windows.Forms.Padding(19, 4, 19, 4)
        Me.chkFeeds_Show_Complete_Feed_ID.Name = "chkFeeds_Show_Complete_Feed_ID"
        Me.chkFeeds_Show_Complete_Feed_ID.Size = New System.Drawing.Size(500, 24)
        Me.chkFeeds_Show_Complete_Feed_ID.TabIndex = 127
        Me.chkFeeds_Show_Complete_Feed_ID.Text = "Always Show Complete Feed-ID Information"
        Me.chkFeeds_Show_Complete_Feed_ID.UseVisualStyleBackColor = True
        '
        'stiFeedsSettings
        '
        Me.stiFeedsSettings.AttachedControl = Me.SuperTabControlPanel7
        Me.stiFeedsSettings.GlobalItem = False
        Me.stiFeedsSettings.Name = "stiFeedsSettings"
        Me.stiFeedsSettings.Text = "Feeds Settings"
        Me.stiFeedsSettings.Visible = False
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.tlpRationShots)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(198, 0)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(542, 638)
        Me.SuperTabControlPanel6.TabIndex = 0
        '
        'tlpRationShots
        '
        Me.tlpRationShots.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpRationShots.ColumnCount = 2
        Me.tlpRationShots.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRationShots.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRationShots.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRationShots.Location = New System.Drawing.Point(0, 0)
        Me.tlpRationShots.Name = "tlpRationShots"
        Me.tlpRationShots.RowCount = 7
        Me.tlpRationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpRationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpRationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpRationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpRationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpRationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpRationShots.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.tlpRationShots.Size = New System.Drawing.Size(542, 638)
        Me.tlpRationShots.TabIndex = 0
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel16
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "SuperTabItem1"
        '
        'SuperTabControlPanel16
        '
        Me.SuperTabControlPanel16.Controls.Add(Me.TableLayoutPanel1)
        Me.SuperTabControlPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel16.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel16.Name = "SuperTabControlPanel16"
        Me.SuperTabControlPanel16.Size = New System.Drawing.Size(142, 523)
        Me.SuperTabControlPanel16.TabIndex = 0
        Me.SuperTabControlPanel16.TabItem = Me.SuperTabItem1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(139, 43)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(358, 393)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'chkShowCurrencySymbolInCell
        '
        Me.chkShowCurrencySymbolInCell.AutoSize = True
        Me.chkShowCurrencySymbolInCell.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpProgramSettings.SetColumnSpan(Me.chkShowCurrencySymbolInCell, 5)
        Me.chkShowCurrencySymbolInCell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowCurrencySymbolInCell.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.chkShowCurrencySymbolInCell.Location = New System.Drawing.Point(244, 128)
        Me.chkShowCurrencySymbolInCell.Margin = New System.Windows.Forms.Padding(4, 4, 2, 4)
        Me.chkShowCurrencySymbolInCell.Name = "chkShowCurrencySymbolInCell"
        Me.chkShowCurrencySymbolInCell.Size = New System.Drawing.Size(234, 20)
        Me.chkShowCurrencySymbolInCell.TabIndex = 147
        Me.chkShowCurrencySymbolInCell.Text = "Show Currency Symbol In Cell"
        Me.chkShowCurrencySymbolInCell.UseVisualStyleBackColor = True
        '
        'frmSettingsAndPrefs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 523)
        Me.Controls.Add(Me.stcSettings)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettingsAndPrefs"
        Me.ShowInTaskbar = False
        Me.Text = "Settings & Preferences"
        Me.TransparencyKey = System.Drawing.Color.LightPink
        CType(Me.stcSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stcSettings.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.tlpProgramSettings.ResumeLayout(False)
        Me.tlpProgramSettings.PerformLayout()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.tlpUserInfo.ResumeLayout(False)
        Me.tlpUserInfo.PerformLayout()
        CType(Me.fpUserInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpUserInfo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel18.ResumeLayout(False)
        Me.tlpAdvancedSettings.ResumeLayout(False)
        Me.tlpLanguage.ResumeLayout(False)
        Me.tlpLanguage.PerformLayout()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.tlpReportSettings.ResumeLayout(False)
        Me.tlpReportSettings.PerformLayout()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.tlpFontsColors.ResumeLayout(False)
        Me.tlpFontsColors.PerformLayout()
        Me.tlpGradientColors.ResumeLayout(False)
        Me.tlpGradientColors.PerformLayout()
        Me.tlpGridRowColors.ResumeLayout(False)
        Me.tlpGridRowColors.PerformLayout()
        CType(Me.nudRowHeightMultiplier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel15.ResumeLayout(False)
        Me.tlpCompanySettings.ResumeLayout(False)
        Me.tlpCompanySettings.PerformLayout()
        CType(Me.picSecondaryCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel14.ResumeLayout(False)
        Me.tlpReconciling.ResumeLayout(False)
        Me.tlpFeedbanks.ResumeLayout(False)
        Me.tlpFeedbanks.PerformLayout()
        Me.tlpFeedPricing.ResumeLayout(False)
        Me.tlpFeedPricing.PerformLayout()
        Me.tlpFarmFeedReconciling.ResumeLayout(False)
        Me.tlpFarmFeedReconciling.PerformLayout()
        Me.SuperTabControlPanel13.ResumeLayout(False)
        Me.tlpSignature.ResumeLayout(False)
        Me.tlpSignature.PerformLayout()
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel8.ResumeLayout(False)
        Me.tlpEmailSettings.ResumeLayout(False)
        Me.tlpEmailSettings.PerformLayout()
        CType(Me.nudPortNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel12.ResumeLayout(False)
        Me.tlpMiscSettings.ResumeLayout(False)
        Me.tlpMiscSettings.PerformLayout()
        Me.SuperTabControlPanel17.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.grpEnvTempImportSettings.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.SuperTabControlPanel10.ResumeLayout(False)
        Me.tlpOptSettings.ResumeLayout(False)
        Me.tlpOptSettings.PerformLayout()
        CType(Me.nudNumIterations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel11.ResumeLayout(False)
        Me.tlpRO_Templates.ResumeLayout(False)
        Me.tlpRO_Templates.PerformLayout()
        Me.SuperTabControlPanel9.ResumeLayout(False)
        Me.tlpRecipes.ResumeLayout(False)
        Me.tlpRecipes.PerformLayout()
        Me.grpPredDMI_Equation.ResumeLayout(False)
        Me.tlpPredDMI_Equation.ResumeLayout(False)
        Me.tlpPredDMI_Equation.PerformLayout()
        Me.grpRationAmountColumns.ResumeLayout(False)
        Me.tlpRationAmountColumns.ResumeLayout(False)
        Me.tlpRationAmountColumns.PerformLayout()
        Me.grpRationShots.ResumeLayout(False)
        Me.tlp_RationShots.ResumeLayout(False)
        Me.tlp_RationShots.PerformLayout()
        CType(Me.nudRecipes_Max_Feed_Length, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.tlpFeedPasswords.ResumeLayout(False)
        Me.tlpFeedPasswords.PerformLayout()
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.tlpFeedsSettings.ResumeLayout(False)
        Me.tlpFeedsSettings.PerformLayout()
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.SuperTabControlPanel16.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
