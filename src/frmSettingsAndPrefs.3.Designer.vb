Partial Class frmSettingsAndPrefs
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.lblEvenRowColor.TabIndex = 9
        Me.lblEvenRowColor.Text = "Even Row Color"
        Me.lblEvenRowColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOddRowColor
        '
        Me.lblOddRowColor.AutoSize = True
        Me.lblOddRowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOddRowColor.Location = New System.Drawing.Point(4, 4)
        Me.lblOddRowColor.Margin = New System.Windows.Forms.Padding(4)
        Me.lblOddRowColor.Name = "lblOddRowColor"
        Me.lblOddRowColor.Size = New System.Drawing.Size(116, 29)
        Me.lblOddRowColor.TabIndex = 7
        Me.lblOddRowColor.Text = "Odd Row Color"
        Me.lblOddRowColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panOddRowColor
        '
        Me.panOddRowColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panOddRowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panOddRowColor.Location = New System.Drawing.Point(128, 8)
        Me.panOddRowColor.Margin = New System.Windows.Forms.Padding(4, 8, 4, 8)
        Me.panOddRowColor.Name = "panOddRowColor"
        Me.panOddRowColor.Size = New System.Drawing.Size(48, 21)
        Me.panOddRowColor.TabIndex = 10
        '
        'panEvenRowColor
        '
        Me.panEvenRowColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panEvenRowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panEvenRowColor.Location = New System.Drawing.Point(128, 45)
        Me.panEvenRowColor.Margin = New System.Windows.Forms.Padding(4, 8, 4, 8)
        Me.panEvenRowColor.Name = "panEvenRowColor"
        Me.panEvenRowColor.Size = New System.Drawing.Size(48, 22)
        Me.panEvenRowColor.TabIndex = 11
        '
        'btnOddRowColor
        '
        Me.btnOddRowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOddRowColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOddRowColor.Location = New System.Drawing.Point(191, 8)
        Me.btnOddRowColor.Margin = New System.Windows.Forms.Padding(11, 8, 11, 8)
        Me.btnOddRowColor.Name = "btnOddRowColor"
        Me.btnOddRowColor.Size = New System.Drawing.Size(574, 21)
        Me.btnOddRowColor.TabIndex = 12
        Me.btnOddRowColor.Text = "Set Odd Row Color"
        Me.btnOddRowColor.UseVisualStyleBackColor = True
        '
        'btnEvenRowColor
        '
        Me.btnEvenRowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEvenRowColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEvenRowColor.Location = New System.Drawing.Point(191, 45)
        Me.btnEvenRowColor.Margin = New System.Windows.Forms.Padding(11, 8, 11, 8)
        Me.btnEvenRowColor.Name = "btnEvenRowColor"
        Me.btnEvenRowColor.Size = New System.Drawing.Size(574, 22)
        Me.btnEvenRowColor.TabIndex = 13
        Me.btnEvenRowColor.Text = "Set Even Row Color"
        Me.btnEvenRowColor.UseVisualStyleBackColor = True
        '
        'btnProgramFont
        '
        Me.btnProgramFont.AutoSize = True
        Me.btnProgramFont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnProgramFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgramFont.Location = New System.Drawing.Point(550, 36)
        Me.btnProgramFont.Margin = New System.Windows.Forms.Padding(4)
        Me.btnProgramFont.Name = "btnProgramFont"
        Me.btnProgramFont.Size = New System.Drawing.Size(226, 24)
        Me.btnProgramFont.TabIndex = 7
        Me.btnProgramFont.Text = "Set Normal Font"
        Me.btnProgramFont.UseVisualStyleBackColor = True
        '
        'txtProgramFont
        '
        Me.tlpFontsColors.SetColumnSpan(Me.txtProgramFont, 2)
        Me.txtProgramFont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProgramFont.Enabled = False
        Me.txtProgramFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgramFont.Location = New System.Drawing.Point(4, 36)
        Me.txtProgramFont.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProgramFont.Name = "txtProgramFont"
        Me.txtProgramFont.Size = New System.Drawing.Size(538, 23)
        Me.txtProgramFont.TabIndex = 6
        '
        'btnRowColorsDefaults
        '
        Me.tlpFontsColors.SetColumnSpan(Me.btnRowColorsDefaults, 3)
        Me.btnRowColorsDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRowColorsDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRowColorsDefaults.Location = New System.Drawing.Point(45, 285)
        Me.btnRowColorsDefaults.Margin = New System.Windows.Forms.Padding(45, 8, 45, 8)
        Me.btnRowColorsDefaults.Name = "btnRowColorsDefaults"
        Me.btnRowColorsDefaults.Size = New System.Drawing.Size(690, 24)
        Me.btnRowColorsDefaults.TabIndex = 37
        Me.btnRowColorsDefaults.Text = "Use Default Grid Row Colors"
        Me.btnRowColorsDefaults.UseVisualStyleBackColor = True
        '
        'btnDefaultIndicatorCellBackColors
        '
        Me.tlpFontsColors.SetColumnSpan(Me.btnDefaultIndicatorCellBackColors, 3)
        Me.btnDefaultIndicatorCellBackColors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDefaultIndicatorCellBackColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefaultIndicatorCellBackColors.Location = New System.Drawing.Point(45, 443)
        Me.btnDefaultIndicatorCellBackColors.Margin = New System.Windows.Forms.Padding(45, 8, 45, 8)
        Me.btnDefaultIndicatorCellBackColors.Name = "btnDefaultIndicatorCellBackColors"
        Me.btnDefaultIndicatorCellBackColors.Size = New System.Drawing.Size(690, 24)
        Me.btnDefaultIndicatorCellBackColors.TabIndex = 40
        Me.btnDefaultIndicatorCellBackColors.Text = "Use Default Indicator Cell Background Colors"
        Me.ToolTip1.SetToolTip(Me.btnDefaultIndicatorCellBackColors, "Click to reset the indicator cell background colors to their default values.")
        Me.btnDefaultIndicatorCellBackColors.UseVisualStyleBackColor = True
        '
        'chkGradientShading
        '
        Me.chkGradientShading.AutoSize = True
        Me.chkGradientShading.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpFontsColors.SetColumnSpan(Me.chkGradientShading, 3)
        Me.chkGradientShading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkGradientShading.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGradientShading.Location = New System.Drawing.Point(45, 484)
        Me.chkGradientShading.Margin = New System.Windows.Forms.Padding(45, 8, 45, 8)
        Me.chkGradientShading.Name = "chkGradientShading"
        Me.chkGradientShading.Size = New System.Drawing.Size(690, 24)
        Me.chkGradientShading.TabIndex = 123
        Me.chkGradientShading.Text = "Use Gradient Shading on Program Screens"
        Me.chkGradientShading.UseVisualStyleBackColor = True
        Me.chkGradientShading.Visible = False
        '
        'txtProgramFontEmphatic
        '
        Me.tlpFontsColors.SetColumnSpan(Me.txtProgramFontEmphatic, 2)
        Me.txtProgramFontEmphatic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProgramFontEmphatic.Enabled = False
        Me.txtProgramFontEmphatic.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgramFontEmphatic.Location = New System.Drawing.Point(4, 68)
        Me.txtProgramFontEmphatic.Margin = New System.Windows.Forms.Padding(4)
        Me.txtProgramFontEmphatic.Name = "txtProgramFontEmphatic"
        Me.txtProgramFontEmphatic.Size = New System.Drawing.Size(538, 23)
        Me.txtProgramFontEmphatic.TabIndex = 127
        '
        'nudRowHeightMultiplier
        '
        Me.nudRowHeightMultiplier.DecimalPlaces = 2
        Me.nudRowHeightMultiplier.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.nudRowHeightMultiplier.Location = New System.Drawing.Point(552, 120)
        Me.nudRowHeightMultiplier.Margin = New System.Windows.Forms.Padding(6)
        Me.nudRowHeightMultiplier.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudRowHeightMultiplier.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudRowHeightMultiplier.Name = "nudRowHeightMultiplier"
        Me.nudRowHeightMultiplier.Size = New System.Drawing.Size(54, 20)
        Me.nudRowHeightMultiplier.TabIndex = 130
        Me.nudRowHeightMultiplier.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nudRowHeightMultiplier, "Enter a value for the grid row height multiplier.")
        Me.nudRowHeightMultiplier.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'stiFontsAndColors
        '
        Me.stiFontsAndColors.AttachedControl = Me.SuperTabControlPanel4
        Me.stiFontsAndColors.GlobalItem = False
        Me.stiFontsAndColors.Name = "stiFontsAndColors"
        Me.stiFontsAndColors.Text = "Fonts && Colors"
        '
        'SuperTabControlPanel15
        '
        Me.SuperTabControlPanel15.Controls.Add(Me.tlpCompanySettings)
        Me.SuperTabControlPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel15.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel15.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.SuperTabControlPanel15.Name = "SuperTabControlPanel15"
        Me.SuperTabControlPanel15.Size = New System.Drawing.Size(780, 523)
        Me.SuperTabControlPanel15.TabIndex = 0
        Me.SuperTabControlPanel15.TabItem = Me.stiCompanySettings
        '
        'tlpCompanySettings
        '
        Me.tlpCompanySettings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpCompanySettings.ColumnCount = 8
        Me.tlpCompanySettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpCompanySettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpCompanySettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpCompanySettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpCompanySettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpCompanySettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpCompanySettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpCompanySettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpCompanySettings.Controls.Add(Me.txtAccessCompanyID, 1, 17)
        Me.tlpCompanySettings.Controls.Add(Me.btnSetAccessCompanyID, 5, 17)
        Me.tlpCompanySettings.Controls.Add(Me.lblAccessCompanyID, 1, 16)
        Me.tlpCompanySettings.Controls.Add(Me.picSecondaryCompanyLogo, 4, 8)
        Me.tlpCompanySettings.Controls.Add(Me.lblSecondaryCompanyLogo, 4, 7)
        Me.tlpCompanySettings.Controls.Add(Me.btnNoLogo, 2, 13)
        Me.tlpCompanySettings.Controls.Add(Me.btnUseLogo, 0, 13)
        Me.tlpCompanySettings.Controls.Add(Me.picCompanyLogo, 0, 8)
        Me.tlpCompanySettings.Controls.Add(Me.lblCompanyLogo, 0, 7)
        Me.tlpCompanySettings.Controls.Add(Me.btnSetSecondaryCompanyID, 5, 4)
        Me.tlpCompanySettings.Controls.Add(Me.txtSecondaryCompanyID, 1, 4)
        Me.tlpCompanySettings.Controls.Add(Me.lblSecondaryCompanyID, 1, 3)
        Me.tlpCompanySettings.Controls.Add(Me.lblCompanyID, 1, 0)
        Me.tlpCompanySettings.Controls.Add(Me.txtCompanyID, 1, 1)
        Me.tlpCompanySettings.Controls.Add(Me.btnSetCompanyID, 5, 1)
        Me.tlpCompanySettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpCompanySettings.Location = New System.Drawing.Point(0, 0)
        Me.tlpCompanySettings.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.tlpCompanySettings.Name = "tlpCompanySettings"
        Me.tlpCompanySettings.RowCount = 19
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpCompanySettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpCompanySettings.Size = New System.Drawing.Size(780, 523)
        Me.tlpCompanySettings.TabIndex = 0
        '
        'txtAccessCompanyID
        '
        Me.txtAccessCompanyID.BackColor = System.Drawing.Color.White
        Me.tlpCompanySettings.SetColumnSpan(Me.txtAccessCompanyID, 4)
        Me.txtAccessCompanyID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAccessCompanyID.Enabled = False
        Me.txtAccessCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccessCompanyID.Location = New System.Drawing.Point(104, 482)
        Me.txtAccessCompanyID.Margin = New System.Windows.Forms.Padding(7)
        Me.txtAccessCompanyID.Name = "txtAccessCompanyID"
        Me.txtAccessCompanyID.Size = New System.Drawing.Size(374, 23)
        Me.txtAccessCompanyID.TabIndex = 150
        Me.txtAccessCompanyID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSetAccessCompanyID
        '
        Me.tlpCompanySettings.SetColumnSpan(Me.btnSetAccessCompanyID, 2)
        Me.btnSetAccessCompanyID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSetAccessCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetAccessCompanyID.Location = New System.Drawing.Point(489, 479)
        Me.btnSetAccessCompanyID.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetAccessCompanyID.Name = "btnSetAccessCompanyID"
        Me.btnSetAccessCompanyID.Size = New System.Drawing.Size(186, 24)
        Me.btnSetAccessCompanyID.TabIndex = 149
        Me.btnSetAccessCompanyID.Text = "Set Company ID"
        Me.btnSetAccessCompanyID.UseVisualStyleBackColor = True
        '
        'lblAccessCompanyID
        '
        Me.lblAccessCompanyID.AutoSize = True
        Me.tlpCompanySettings.SetColumnSpan(Me.lblAccessCompanyID, 4)
        Me.lblAccessCompanyID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAccessCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccessCompanyID.Location = New System.Drawing.Point(101, 447)
        Me.lblAccessCompanyID.Margin = New System.Windows.Forms.Padding(4)
        Me.lblAccessCompanyID.Name = "lblAccessCompanyID"
        Me.lblAccessCompanyID.Size = New System.Drawing.Size(380, 24)
        Me.lblAccessCompanyID.TabIndex = 148
        Me.lblAccessCompanyID.Text = "Access Company ID"
        Me.lblAccessCompanyID.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'picSecondaryCompanyLogo
        '
        Me.picSecondaryCompanyLogo.BackColor = System.Drawing.Color.White
        Me.picSecondaryCompanyLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSecondaryCompanyLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlpCompanySettings.SetColumnSpan(Me.picSecondaryCompanyLogo, 4)
        Me.picSecondaryCompanyLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picSecondaryCompanyLogo.Location = New System.Drawing.Point(391, 259)
        Me.picSecondaryCompanyLogo.Margin = New System.Windows.Forms.Padding(3, 3, 3, 8)
        Me.picSecondaryCompanyLogo.Name = "picSecondaryCompanyLogo"
        Me.tlpCompanySettings.SetRowSpan(Me.picSecondaryCompanyLogo, 5)
        Me.picSecondaryCompanyLogo.Size = New System.Drawing.Size(386, 149)
        Me.picSecondaryCompanyLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSecondaryCompanyLogo.TabIndex = 147
        Me.picSecondaryCompanyLogo.TabStop = False
        '
        'lblSecondaryCompanyLogo
        '
        Me.lblSecondaryCompanyLogo.AutoSize = True
        Me.tlpCompanySettings.SetColumnSpan(Me.lblSecondaryCompanyLogo, 4)
        Me.lblSecondaryCompanyLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSecondaryCompanyLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecondaryCompanyLogo.Location = New System.Drawing.Point(392, 228)
        Me.lblSecondaryCompanyLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.lblSecondaryCompanyLogo.Name = "lblSecondaryCompanyLogo"
        Me.lblSecondaryCompanyLogo.Size = New System.Drawing.Size(384, 24)
        Me.lblSecondaryCompanyLogo.TabIndex = 146
        Me.lblSecondaryCompanyLogo.Text = "Secondary Logo"
        Me.lblSecondaryCompanyLogo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNoLogo
        '
        Me.tlpCompanySettings.SetColumnSpan(Me.btnNoLogo, 2)
        Me.btnNoLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNoLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoLogo.Location = New System.Drawing.Point(197, 419)
        Me.btnNoLogo.Name = "btnNoLogo"
        Me.btnNoLogo.Size = New System.Drawing.Size(188, 26)
        Me.btnNoLogo.TabIndex = 145
        Me.btnNoLogo.Text = "No Logo"
        Me.btnNoLogo.UseVisualStyleBackColor = True
        '
        'btnUseLogo
        '
        Me.tlpCompanySettings.SetColumnSpan(Me.btnUseLogo, 2)
        Me.btnUseLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUseLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseLogo.Location = New System.Drawing.Point(3, 419)
        Me.btnUseLogo.Name = "btnUseLogo"
        Me.btnUseLogo.Size = New System.Drawing.Size(188, 26)
        Me.btnUseLogo.TabIndex = 144
        Me.btnUseLogo.Text = "Use JALNENEX Logo"
        Me.btnUseLogo.UseVisualStyleBackColor = True
        '
        'picCompanyLogo
        '
        Me.picCompanyLogo.BackColor = System.Drawing.Color.White
        Me.picCompanyLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picCompanyLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlpCompanySettings.SetColumnSpan(Me.picCompanyLogo, 4)
        Me.picCompanyLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picCompanyLogo.Location = New System.Drawing.Point(3, 259)
        Me.picCompanyLogo.Margin = New System.Windows.Forms.Padding(3, 3, 3, 8)
        Me.picCompanyLogo.Name = "picCompanyLogo"
        Me.tlpCompanySettings.SetRowSpan(Me.picCompanyLogo, 5)
        Me.picCompanyLogo.Size = New System.Drawing.Size(382, 149)
        Me.picCompanyLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCompanyLogo.TabIndex = 143
        Me.picCompanyLogo.TabStop = False
        '
        'lblCompanyLogo
        '
        Me.lblCompanyLogo.AutoSize = True
        Me.tlpCompanySettings.SetColumnSpan(Me.lblCompanyLogo, 4)
        Me.lblCompanyLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompanyLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyLogo.Location = New System.Drawing.Point(4, 228)
        Me.lblCompanyLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.lblCompanyLogo.Name = "lblCompanyLogo"
        Me.lblCompanyLogo.Size = New System.Drawing.Size(380, 24)
        Me.lblCompanyLogo.TabIndex = 142
        Me.lblCompanyLogo.Text = "Company Logo"
        Me.lblCompanyLogo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSetSecondaryCompanyID
        '
        Me.tlpCompanySettings.SetColumnSpan(Me.btnSetSecondaryCompanyID, 2)
        Me.btnSetSecondaryCompanyID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSetSecondaryCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetSecondaryCompanyID.Location = New System.Drawing.Point(489, 132)
        Me.btnSetSecondaryCompanyID.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetSecondaryCompanyID.Name = "btnSetSecondaryCompanyID"
        Me.btnSetSecondaryCompanyID.Size = New System.Drawing.Size(186, 24)
        Me.btnSetSecondaryCompanyID.TabIndex = 39
        Me.btnSetSecondaryCompanyID.Text = "Set Company ID"
        Me.btnSetSecondaryCompanyID.UseVisualStyleBackColor = True
        '
        'txtSecondaryCompanyID
        '
        Me.txtSecondaryCompanyID.BackColor = System.Drawing.Color.White
        Me.tlpCompanySettings.SetColumnSpan(Me.txtSecondaryCompanyID, 4)
        Me.txtSecondaryCompanyID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSecondaryCompanyID.Enabled = False
        Me.txtSecondaryCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecondaryCompanyID.Location = New System.Drawing.Point(104, 135)
        Me.txtSecondaryCompanyID.Margin = New System.Windows.Forms.Padding(7)
        Me.txtSecondaryCompanyID.Name = "txtSecondaryCompanyID"
        Me.txtSecondaryCompanyID.Size = New System.Drawing.Size(374, 23)
        Me.txtSecondaryCompanyID.TabIndex = 38
        Me.txtSecondaryCompanyID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSecondaryCompanyID
        '
        Me.lblSecondaryCompanyID.AutoSize = True
        Me.tlpCompanySettings.SetColumnSpan(Me.lblSecondaryCompanyID, 4)
        Me.lblSecondaryCompanyID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSecondaryCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecondaryCompanyID.Location = New System.Drawing.Point(101, 100)
        Me.lblSecondaryCompanyID.Margin = New System.Windows.Forms.Padding(4)
        Me.lblSecondaryCompanyID.Name = "lblSecondaryCompanyID"
        Me.lblSecondaryCompanyID.Size = New System.Drawing.Size(380, 24)
        Me.lblSecondaryCompanyID.TabIndex = 37
        Me.lblSecondaryCompanyID.Text = "Secondary Company ID"
        Me.lblSecondaryCompanyID.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblCompanyID
        '
        Me.lblCompanyID.AutoSize = True
        Me.tlpCompanySettings.SetColumnSpan(Me.lblCompanyID, 4)
        Me.lblCompanyID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyID.Location = New System.Drawing.Point(101, 4)
        Me.lblCompanyID.Margin = New System.Windows.Forms.Padding(4)
        Me.lblCompanyID.Name = "lblCompanyID"
        Me.lblCompanyID.Size = New System.Drawing.Size(380, 24)
        Me.lblCompanyID.TabIndex = 36
        Me.lblCompanyID.Text = "Company ID"
        Me.lblCompanyID.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtCompanyID
        '
        Me.txtCompanyID.BackColor = System.Drawing.Color.White
        Me.tlpCompanySettings.SetColumnSpan(Me.txtCompanyID, 4)
        Me.txtCompanyID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCompanyID.Enabled = False
        Me.txtCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyID.Location = New System.Drawing.Point(104, 39)
        Me.txtCompanyID.Margin = New System.Windows.Forms.Padding(7)
        Me.txtCompanyID.Name = "txtCompanyID"
        Me.txtCompanyID.Size = New System.Drawing.Size(374, 23)
        Me.txtCompanyID.TabIndex = 34
        Me.txtCompanyID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSetCompanyID
        '
        Me.tlpCompanySettings.SetColumnSpan(Me.btnSetCompanyID, 2)
        Me.btnSetCompanyID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSetCompanyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetCompanyID.Location = New System.Drawing.Point(489, 36)
        Me.btnSetCompanyID.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetCompanyID.Name = "btnSetCompanyID"
        Me.btnSetCompanyID.Size = New System.Drawing.Size(186, 24)
        Me.btnSetCompanyID.TabIndex = 35
        Me.btnSetCompanyID.Text = "Set Company ID"
        Me.btnSetCompanyID.UseVisualStyleBackColor = True
        '
        'stiCompanySettings
        '
        Me.stiCompanySettings.AttachedControl = Me.SuperTabControlPanel15
        Me.stiCompanySettings.GlobalItem = False
        Me.stiCompanySettings.Name = "stiCompanySettings"
        Me.stiCompanySettings.Text = "Company Settings"
        Me.stiCompanySettings.Visible = False
        '
        'SuperTabControlPanel14
        '
        Me.SuperTabControlPanel14.Controls.Add(Me.tlpReconciling)
        Me.SuperTabControlPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel14.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel14.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.SuperTabControlPanel14.Name = "SuperTabControlPanel14"
        Me.SuperTabControlPanel14.Size = New System.Drawing.Size(780, 523)
        Me.SuperTabControlPanel14.TabIndex = 0
        Me.SuperTabControlPanel14.TabItem = Me.stiReconciling
        '
        'tlpReconciling
        '
        Me.tlpReconciling.ColumnCount = 1
        Me.tlpReconciling.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpReconciling.Controls.Add(Me.tlpFeedbanks, 0, 1)
        Me.tlpReconciling.Controls.Add(Me.tlpFeedPricing, 0, 0)
        Me.tlpReconciling.Controls.Add(Me.tlpFarmFeedReconciling, 0, 2)
        Me.tlpReconciling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpReconciling.Location = New System.Drawing.Point(0, 0)
        Me.tlpReconciling.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.tlpReconciling.Name = "tlpReconciling"
        Me.tlpReconciling.RowCount = 3
        Me.tlpReconciling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpReconciling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpReconciling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpReconciling.Size = New System.Drawing.Size(780, 523)
        Me.tlpReconciling.TabIndex = 0
        '
        'tlpFeedbanks
        '
        Me.tlpFeedbanks.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpFeedbanks.ColumnCount = 5
        Me.tlpFeedbanks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpFeedbanks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 167.0!))
        Me.tlpFeedbanks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpFeedbanks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 217.0!))
        Me.tlpFeedbanks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpFeedbanks.Controls.Add(Me.lblFeedbanks_Reconciling, 0, 0)
        Me.tlpFeedbanks.Controls.Add(Me.btnFeedbanks_Test_Reconcile, 1, 8)
        Me.tlpFeedbanks.Controls.Add(Me.lblFeedbanks_Status, 0, 2)
        Me.tlpFeedbanks.Controls.Add(Me.btnSet_Feedbanks_Reconcile_Info, 1, 4)
        Me.tlpFeedbanks.Controls.Add(Me.btnClear_Feedbanks_Reconcile_Info, 1, 6)
        Me.tlpFeedbanks.Controls.Add(Me.lstFeedbanks, 3, 5)
        Me.tlpFeedbanks.Controls.Add(Me.lblFeedbanks, 3, 4)
        Me.tlpFeedbanks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFeedbanks.Location = New System.Drawing.Point(0, 209)
        Me.tlpFeedbanks.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpFeedbanks.Name = "tlpFeedbanks"
        Me.tlpFeedbanks.RowCount = 10
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedbanks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpFeedbanks.Size = New System.Drawing.Size(780, 209)
        Me.tlpFeedbanks.TabIndex = 1
        '
        'lblFeedbanks_Reconciling
        '
        Me.lblFeedbanks_Reconciling.AutoSize = True
        Me.tlpFeedbanks.SetColumnSpan(Me.lblFeedbanks_Reconciling, 5)
        Me.lblFeedbanks_Reconciling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeedbanks_Reconciling.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline)
        Me.lblFeedbanks_Reconciling.Location = New System.Drawing.Point(3, 3)
        Me.lblFeedbanks_Reconciling.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFeedbanks_Reconciling.Name = "lblFeedbanks_Reconciling"
        Me.lblFeedbanks_Reconciling.Size = New System.Drawing.Size(774, 26)
        Me.lblFeedbanks_Reconciling.TabIndex = 0
        Me.lblFeedbanks_Reconciling.Text = "Feedbanks Reconciling"
        Me.lblFeedbanks_Reconciling.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFeedbanks_Test_Reconcile
        '
        Me.btnFeedbanks_Test_Reconcile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFeedbanks_Test_Reconcile.Location = New System.Drawing.Point(135, 167)
        Me.btnFeedbanks_Test_Reconcile.Name = "btnFeedbanks_Test_Reconcile"
        Me.btnFeedbanks_Test_Reconcile.Size = New System.Drawing.Size(161, 26)
        Me.btnFeedbanks_Test_Reconcile.TabIndex = 6
        Me.btnFeedbanks_Test_Reconcile.Text = "Test Connection"
        Me.btnFeedbanks_Test_Reconcile.UseVisualStyleBackColor = True
        '
        'lblFeedbanks_Status
        '
        Me.lblFeedbanks_Status.AutoSize = True
        Me.tlpFeedbanks.SetColumnSpan(Me.lblFeedbanks_Status, 5)
        Me.lblFeedbanks_Status.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeedbanks_Status.Location = New System.Drawing.Point(13, 44)
        Me.lblFeedbanks_Status.Margin = New System.Windows.Forms.Padding(13, 3, 13, 3)
        Me.lblFeedbanks_Status.Name = "lblFeedbanks_Status"
        Me.lblFeedbanks_Status.Size = New System.Drawing.Size(754, 26)
        Me.lblFeedbanks_Status.TabIndex = 12
        Me.lblFeedbanks_Status.Text = "FTP Server and File Information for Feedbanks Reconciling NOT Set"
        Me.lblFeedbanks_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSet_Feedbanks_Reconcile_Info
        '
        Me.btnSet_Feedbanks_Reconcile_Info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSet_Feedbanks_Reconcile_Info.Location = New System.Drawing.Point(134, 83)
        Me.btnSet_Feedbanks_Reconcile_Info.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.btnSet_Feedbanks_Reconcile_Info.Name = "btnSet_Feedbanks_Reconcile_Info"
        Me.btnSet_Feedbanks_Reconcile_Info.Size = New System.Drawing.Size(163, 30)
        Me.btnSet_Feedbanks_Reconcile_Info.TabIndex = 13
        Me.btnSet_Feedbanks_Reconcile_Info.Text = "Set FTP/File Info"
        Me.btnSet_Feedbanks_Reconcile_Info.UseVisualStyleBackColor = True
        '
        'btnClear_Feedbanks_Reconcile_Info
        '
        Me.btnClear_Feedbanks_Reconcile_Info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClear_Feedbanks_Reconcile_Info.Location = New System.Drawing.Point(134, 124)
        Me.btnClear_Feedbanks_Reconcile_Info.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.btnClear_Feedbanks_Reconcile_Info.Name = "btnClear_Feedbanks_Reconcile_Info"
        Me.btnClear_Feedbanks_Reconcile_Info.Size = New System.Drawing.Size(163, 30)
        Me.btnClear_Feedbanks_Reconcile_Info.TabIndex = 14
        Me.btnClear_Feedbanks_Reconcile_Info.Text = "Clear FTP/File Info"
        Me.btnClear_Feedbanks_Reconcile_Info.UseVisualStyleBackColor = True
        '
        'lstFeedbanks
        '
        Me.lstFeedbanks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFeedbanks.FormattingEnabled = True
        Me.lstFeedbanks.Location = New System.Drawing.Point(434, 117)
        Me.lstFeedbanks.Name = "lstFeedbanks"
        Me.tlpFeedbanks.SetRowSpan(Me.lstFeedbanks, 4)
        Me.lstFeedbanks.Size = New System.Drawing.Size(211, 76)
        Me.lstFeedbanks.TabIndex = 15
        '
        'lblFeedbanks
        '
        Me.lblFeedbanks.AutoSize = True
        Me.lblFeedbanks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeedbanks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeedbanks.Location = New System.Drawing.Point(434, 85)
        Me.lblFeedbanks.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFeedbanks.Name = "lblFeedbanks"
        Me.lblFeedbanks.Size = New System.Drawing.Size(211, 26)
        Me.lblFeedbanks.TabIndex = 16
        Me.lblFeedbanks.Text = "Feedbanks"
        Me.lblFeedbanks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpFeedPricing
        '
        Me.tlpFeedPricing.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpFeedPricing.ColumnCount = 5
        Me.tlpFeedPricing.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpFeedPricing.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 167.0!))
        Me.tlpFeedPricing.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpFeedPricing.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 167.0!))
        Me.tlpFeedPricing.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpFeedPricing.Controls.Add(Me.lbl_FPs_Reconcile, 0, 0)
        Me.tlpFeedPricing.Controls.Add(Me.lblFPs_Reconcile_Type, 1, 6)
        Me.tlpFeedPricing.Controls.Add(Me.btnFPs_Test_Reconcile, 3, 6)
        Me.tlpFeedPricing.Controls.Add(Me.cboFPs_Reconcile_Type, 1, 7)
        Me.tlpFeedPricing.Controls.Add(Me.lblFPs_Status, 0, 2)
        Me.tlpFeedPricing.Controls.Add(Me.btnSet_FPs_Reconcile_Info, 1, 4)
        Me.tlpFeedPricing.Controls.Add(Me.btnClear_FPs_Reconcile_Info, 3, 4)
        Me.tlpFeedPricing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFeedPricing.Location = New System.Drawing.Point(0, 0)
        Me.tlpFeedPricing.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpFeedPricing.Name = "tlpFeedPricing"
        Me.tlpFeedPricing.RowCount = 9
        Me.tlpFeedPricing.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPricing.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpFeedPricing.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPricing.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpFeedPricing.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPricing.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpFeedPricing.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPricing.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFeedPricing.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpFeedPricing.Size = New System.Drawing.Size(780, 209)
        Me.tlpFeedPricing.TabIndex = 0
        '
        'lbl_FPs_Reconcile
        '
        Me.lbl_FPs_Reconcile.AutoSize = True
        Me.tlpFeedPricing.SetColumnSpan(Me.lbl_FPs_Reconcile, 5)
        Me.lbl_FPs_Reconcile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_FPs_Reconcile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline)
        Me.lbl_FPs_Reconcile.Location = New System.Drawing.Point(3, 3)
        Me.lbl_FPs_Reconcile.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_FPs_Reconcile.Name = "lbl_FPs_Reconcile"
        Me.lbl_FPs_Reconcile.Size = New System.Drawing.Size(774, 26)
        Me.lbl_FPs_Reconcile.TabIndex = 0
        Me.lbl_FPs_Reconcile.Text = "Feed Price Reconciling"
        Me.lbl_FPs_Reconcile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFPs_Reconcile_Type
        '
        Me.lblFPs_Reconcile_Type.AutoSize = True
        Me.lblFPs_Reconcile_Type.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFPs_Reconcile_Type.Location = New System.Drawing.Point(151, 130)
        Me.lblFPs_Reconcile_Type.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFPs_Reconcile_Type.Name = "lblFPs_Reconcile_Type"
        Me.lblFPs_Reconcile_Type.Size = New System.Drawing.Size(161, 26)
        Me.lblFPs_Reconcile_Type.TabIndex = 5
        Me.lblFPs_Reconcile_Type.Text = "Reconcile Type"
        Me.lblFPs_Reconcile_Type.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFPs_Test_Reconcile
        '
        Me.btnFPs_Test_Reconcile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFPs_Test_Reconcile.Location = New System.Drawing.Point(466, 145)
        Me.btnFPs_Test_Reconcile.Margin = New System.Windows.Forms.Padding(3, 18, 3, 18)
        Me.btnFPs_Test_Reconcile.Name = "btnFPs_Test_Reconcile"
        Me.tlpFeedPricing.SetRowSpan(Me.btnFPs_Test_Reconcile, 2)
        Me.btnFPs_Test_Reconcile.Size = New System.Drawing.Size(161, 28)
        Me.btnFPs_Test_Reconcile.TabIndex = 6
        Me.btnFPs_Test_Reconcile.Text = "Test Connection"
        Me.btnFPs_Test_Reconcile.UseVisualStyleBackColor = True
        '
        'cboFPs_Reconcile_Type
        '
        Me.cboFPs_Reconcile_Type.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboFPs_Reconcile_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFPs_Reconcile_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFPs_Reconcile_Type.FormattingEnabled = True
        Me.cboFPs_Reconcile_Type.Location = New System.Drawing.Point(151, 162)
        Me.cboFPs_Reconcile_Type.Name = "cboFPs_Reconcile_Type"
        Me.cboFPs_Reconcile_Type.Size = New System.Drawing.Size(161, 24)
        Me.cboFPs_Reconcile_Type.TabIndex = 11
        '
        'lblFPs_Status
        '
        Me.lblFPs_Status.AutoSize = True
        Me.tlpFeedPricing.SetColumnSpan(Me.lblFPs_Status, 5)
        Me.lblFPs_Status.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFPs_Status.Location = New System.Drawing.Point(13, 48)
        Me.lblFPs_Status.Margin = New System.Windows.Forms.Padding(13, 3, 13, 3)
        Me.lblFPs_Status.Name = "lblFPs_Status"
        Me.lblFPs_Status.Size = New System.Drawing.Size(754, 26)
        Me.lblFPs_Status.TabIndex = 12
        Me.lblFPs_Status.Text = "FTP Server and File Information for Feed Price Reconciling NOT Set"
        Me.lblFPs_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSet_FPs_Reconcile_Info
        '
        Me.btnSet_FPs_Reconcile_Info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSet_FPs_Reconcile_Info.Location = New System.Drawing.Point(150, 87)
        Me.btnSet_FPs_Reconcile_Info.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.btnSet_FPs_Reconcile_Info.Name = "btnSet_FPs_Reconcile_Info"
        Me.btnSet_FPs_Reconcile_Info.Size = New System.Drawing.Size(163, 30)
        Me.btnSet_FPs_Reconcile_Info.TabIndex = 13
        Me.btnSet_FPs_Reconcile_Info.Text = "Set FTP/File Info"
        Me.btnSet_FPs_Reconcile_Info.UseVisualStyleBackColor = True
        '
        'btnClear_FPs_Reconcile_Info
        '
        Me.btnClear_FPs_Reconcile_Info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClear_FPs_Reconcile_Info.Location = New System.Drawing.Point(465, 87)
        Me.btnClear_FPs_Reconcile_Info.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.btnClear_FPs_Reconcile_Info.Name = "btnClear_FPs_Reconcile_Info"
        Me.btnClear_FPs_Reconcile_Info.Size = New System.Drawing.Size(163, 30)
        Me.btnClear_FPs_Reconcile_Info.TabIndex = 14
        Me.btnClear_FPs_Reconcile_Info.Text = "Clear FTP/File Info"
        Me.btnClear_FPs_Reconcile_Info.UseVisualStyleBackColor = True
        '
        'tlpFarmFeedReconciling
        '
        Me.tlpFarmFeedReconciling.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpFarmFeedReconciling.ColumnCount = 3
        Me.tlpFarmFeedReconciling.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpFarmFeedReconciling.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.tlpFarmFeedReconciling.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpFarmFeedReconciling.Controls.Add(Me.lblFarm_Feeds_Reconciling, 0, 1)
        Me.tlpFarmFeedReconciling.Controls.Add(Me.chkFarm_Feeds_Reconciling, 1, 3)
        Me.tlpFarmFeedReconciling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFarmFeedReconciling.Location = New System.Drawing.Point(2, 419)
        Me.tlpFarmFeedReconciling.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.tlpFarmFeedReconciling.Name = "tlpFarmFeedReconciling"
        Me.tlpFarmFeedReconciling.RowCount = 5
        Me.tlpFarmFeedReconciling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpFarmFeedReconciling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpFarmFeedReconciling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpFarmFeedReconciling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.tlpFarmFeedReconciling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpFarmFeedReconciling.Size = New System.Drawing.Size(776, 103)
        Me.tlpFarmFeedReconciling.TabIndex = 2
        '
        'lblFarm_Feeds_Reconciling
        '
        Me.lblFarm_Feeds_Reconciling.AutoSize = True
        Me.tlpFarmFeedReconciling.SetColumnSpan(Me.lblFarm_Feeds_Reconciling, 3)
        Me.lblFarm_Feeds_Reconciling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFarm_Feeds_Reconciling.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline)
        Me.lblFarm_Feeds_Reconciling.Location = New System.Drawing.Point(3, 13)
        Me.lblFarm_Feeds_Reconciling.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFarm_Feeds_Reconciling.Name = "lblFarm_Feeds_Reconciling"
        Me.lblFarm_Feeds_Reconciling.Size = New System.Drawing.Size(770, 26)
        Me.lblFarm_Feeds_Reconciling.TabIndex = 1
        Me.lblFarm_Feeds_Reconciling.Text = "Farm Feeds Reconciling"
        Me.lblFarm_Feeds_Reconciling.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkFarm_Feeds_Reconciling
        '
        Me.chkFarm_Feeds_Reconciling.AutoSize = True
        Me.chkFarm_Feeds_Reconciling.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFarm_Feeds_Reconciling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkFarm_Feeds_Reconciling.Location = New System.Drawing.Point(118, 53)
        Me.chkFarm_Feeds_Reconciling.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.chkFarm_Feeds_Reconciling.Name = "chkFarm_Feeds_Reconciling"
        Me.chkFarm_Feeds_Reconciling.Size = New System.Drawing.Size(539, 37)
        Me.chkFarm_Feeds_Reconciling.TabIndex = 2
        Me.chkFarm_Feeds_Reconciling.Text = "Automatically Reconcile Farm Feeds Against Company Feedbanks"
        Me.chkFarm_Feeds_Reconciling.UseVisualStyleBackColor = True
        '
        'stiReconciling
        '
        Me.stiReconciling.AttachedControl = Me.SuperTabControlPanel14
        Me.stiReconciling.GlobalItem = False
        Me.stiReconciling.Name = "stiReconciling"
        Me.stiReconciling.Text = "Reconciling"
        Me.stiReconciling.Visible = False
        '
        'SuperTabControlPanel13
        '
        Me.SuperTabControlPanel13.Controls.Add(Me.tlpSignature)
        Me.SuperTabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel13.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel13.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SuperTabControlPanel13.Name = "SuperTabControlPanel13"
        Me.SuperTabControlPanel13.Size = New System.Drawing.Size(780, 523)
        Me.SuperTabControlPanel13.TabIndex = 0
        Me.SuperTabControlPanel13.TabItem = Me.stiSignature
        '
        'tlpSignature
        '
        Me.tlpSignature.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpSignature.ColumnCount = 10
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpSignature.Controls.Add(Me.cboSignatureBlock_1, 1, 6)
        Me.tlpSignature.Controls.Add(Me.cboSignatureBlock_2, 1, 8)
        Me.tlpSignature.Controls.Add(Me.lblSignatureBlock_2, 0, 7)
        Me.tlpSignature.Controls.Add(Me.lblSignatureBlock_1, 0, 5)
        Me.tlpSignature.Controls.Add(Me.btnRemoveSignature, 5, 3)
        Me.tlpSignature.Controls.Add(Me.picSignature, 0, 1)
        Me.tlpSignature.Controls.Add(Me.btnSelectSignature, 0, 3)
        Me.tlpSignature.Controls.Add(Me.lblAppendSignatureTo, 0, 11)
        Me.tlpSignature.Controls.Add(Me.clbSignature_Reports, 4, 10)
        Me.tlpSignature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSignature.Location = New System.Drawing.Point(0, 0)
        Me.tlpSignature.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpSignature.Name = "tlpSignature"
        Me.tlpSignature.RowCount = 14
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpSignature.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpSignature.Size = New System.Drawing.Size(780, 523)
        Me.tlpSignature.TabIndex = 0
        '
        'cboSignatureBlock_1
        '
        Me.tlpSignature.SetColumnSpan(Me.cboSignatureBlock_1, 8)
        Me.cboSignatureBlock_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSignatureBlock_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSignatureBlock_1.FormattingEnabled = True
        Me.cboSignatureBlock_1.Location = New System.Drawing.Point(82, 201)
        Me.cboSignatureBlock_1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSignatureBlock_1.Name = "cboSignatureBlock_1"
        Me.cboSignatureBlock_1.Size = New System.Drawing.Size(616, 21)
        Me.cboSignatureBlock_1.TabIndex = 129
        '
        'cboSignatureBlock_2
        '
        Me.tlpSignature.SetColumnSpan(Me.cboSignatureBlock_2, 8)
        Me.cboSignatureBlock_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSignatureBlock_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSignatureBlock_2.FormattingEnabled = True
        Me.cboSignatureBlock_2.Location = New System.Drawing.Point(82, 265)
        Me.cboSignatureBlock_2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSignatureBlock_2.Name = "cboSignatureBlock_2"
        Me.cboSignatureBlock_2.Size = New System.Drawing.Size(616, 21)
        Me.cboSignatureBlock_2.TabIndex = 128
        '
        'lblSignatureBlock_2
        '
        Me.lblSignatureBlock_2.AutoSize = True
        Me.tlpSignature.SetColumnSpan(Me.lblSignatureBlock_2, 10)
        Me.lblSignatureBlock_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSignatureBlock_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignatureBlock_2.Location = New System.Drawing.Point(4, 233)
        Me.lblSignatureBlock_2.Margin = New System.Windows.Forms.Padding(4)
        Me.lblSignatureBlock_2.Name = "lblSignatureBlock_2"
        Me.lblSignatureBlock_2.Size = New System.Drawing.Size(772, 24)
        Me.lblSignatureBlock_2.TabIndex = 24
        Me.lblSignatureBlock_2.Text = "Signature Block Row #2"
        Me.lblSignatureBlock_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblSignatureBlock_1
        '
        Me.lblSignatureBlock_1.AutoSize = True
        Me.tlpSignature.SetColumnSpan(Me.lblSignatureBlock_1, 10)
        Me.lblSignatureBlock_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSignatureBlock_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignatureBlock_1.Location = New System.Drawing.Point(4, 169)
        Me.lblSignatureBlock_1.Margin = New System.Windows.Forms.Padding(4)
        Me.lblSignatureBlock_1.Name = "lblSignatureBlock_1"
        Me.lblSignatureBlock_1.Size = New System.Drawing.Size(772, 24)
        Me.lblSignatureBlock_1.TabIndex = 23
        Me.lblSignatureBlock_1.Text = "Signature Block Row #1"
        Me.lblSignatureBlock_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnRemoveSignature
        '
        Me.tlpSignature.SetColumnSpan(Me.btnRemoveSignature, 5)
        Me.btnRemoveSignature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRemoveSignature.Location = New System.Drawing.Point(409, 121)
        Me.btnRemoveSignature.Margin = New System.Windows.Forms.Padding(19, 4, 19, 4)
    End Sub

End Class
