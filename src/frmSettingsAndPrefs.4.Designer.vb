Partial Class frmSettingsAndPrefs
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.btnRemoveSignature.Name = "btnRemoveSignature"
        Me.btnRemoveSignature.Size = New System.Drawing.Size(352, 24)
        Me.btnRemoveSignature.TabIndex = 21
        Me.btnRemoveSignature.Text = "Remove Signature"
        Me.btnRemoveSignature.UseVisualStyleBackColor = True
        '
        'picSignature
        '
        Me.picSignature.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tlpSignature.SetColumnSpan(Me.picSignature, 10)
        Me.picSignature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picSignature.Location = New System.Drawing.Point(2, 11)
        Me.picSignature.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(776, 95)
        Me.picSignature.TabIndex = 1
        Me.picSignature.TabStop = False
        '
        'btnSelectSignature
        '
        Me.tlpSignature.SetColumnSpan(Me.btnSelectSignature, 5)
        Me.btnSelectSignature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSelectSignature.Location = New System.Drawing.Point(19, 121)
        Me.btnSelectSignature.Margin = New System.Windows.Forms.Padding(19, 4, 19, 4)
        Me.btnSelectSignature.Name = "btnSelectSignature"
        Me.btnSelectSignature.Size = New System.Drawing.Size(352, 24)
        Me.btnSelectSignature.TabIndex = 2
        Me.btnSelectSignature.Text = "Select Signature"
        Me.btnSelectSignature.UseVisualStyleBackColor = True
        '
        'lblAppendSignatureTo
        '
        Me.lblAppendSignatureTo.AutoSize = True
        Me.tlpSignature.SetColumnSpan(Me.lblAppendSignatureTo, 4)
        Me.lblAppendSignatureTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAppendSignatureTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppendSignatureTo.Location = New System.Drawing.Point(4, 348)
        Me.lblAppendSignatureTo.Margin = New System.Windows.Forms.Padding(4)
        Me.lblAppendSignatureTo.Name = "lblAppendSignatureTo"
        Me.lblAppendSignatureTo.Size = New System.Drawing.Size(304, 57)
        Me.lblAppendSignatureTo.TabIndex = 3
        Me.lblAppendSignatureTo.Text = "Append Signature To:"
        Me.lblAppendSignatureTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'clbSignature_Reports
        '
        Me.clbSignature_Reports.CheckOnClick = True
        Me.tlpSignature.SetColumnSpan(Me.clbSignature_Reports, 6)
        Me.clbSignature_Reports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbSignature_Reports.FormattingEnabled = True
        Me.clbSignature_Reports.Location = New System.Drawing.Point(314, 312)
        Me.clbSignature_Reports.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.clbSignature_Reports.Name = "clbSignature_Reports"
        Me.tlpSignature.SetRowSpan(Me.clbSignature_Reports, 3)
        Me.clbSignature_Reports.Size = New System.Drawing.Size(464, 199)
        Me.clbSignature_Reports.TabIndex = 31
        '
        'stiSignature
        '
        Me.stiSignature.AttachedControl = Me.SuperTabControlPanel13
        Me.stiSignature.GlobalItem = False
        Me.stiSignature.Name = "stiSignature"
        Me.stiSignature.Text = "Reports Signature"
        Me.stiSignature.Visible = False
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.tlpEmailSettings)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel8.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(780, 523)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.stiEmailSettings
        '
        'tlpEmailSettings
        '
        Me.tlpEmailSettings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpEmailSettings.ColumnCount = 2
        Me.tlpEmailSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.tlpEmailSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.tlpEmailSettings.Controls.Add(Me.txtHostName, 1, 1)
        Me.tlpEmailSettings.Controls.Add(Me.lblHostName, 0, 1)
        Me.tlpEmailSettings.Controls.Add(Me.lblPortNum, 0, 3)
        Me.tlpEmailSettings.Controls.Add(Me.lblUserName, 0, 5)
        Me.tlpEmailSettings.Controls.Add(Me.lblPassword, 0, 7)
        Me.tlpEmailSettings.Controls.Add(Me.lblFromName, 0, 9)
        Me.tlpEmailSettings.Controls.Add(Me.lblFromAddress, 0, 11)
        Me.tlpEmailSettings.Controls.Add(Me.chkEnableSSL, 0, 13)
        Me.tlpEmailSettings.Controls.Add(Me.chkUseDefaultCredentials, 1, 13)
        Me.tlpEmailSettings.Controls.Add(Me.txtFromAddress, 1, 11)
        Me.tlpEmailSettings.Controls.Add(Me.txtFromName, 1, 9)
        Me.tlpEmailSettings.Controls.Add(Me.txtUserName, 1, 5)
        Me.tlpEmailSettings.Controls.Add(Me.nudPortNumber, 1, 3)
        Me.tlpEmailSettings.Controls.Add(Me.btnEnterEmailPassword, 1, 7)
        Me.tlpEmailSettings.Controls.Add(Me.btnTestEmailMessage, 0, 15)
        Me.tlpEmailSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpEmailSettings.Location = New System.Drawing.Point(0, 0)
        Me.tlpEmailSettings.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.tlpEmailSettings.Name = "tlpEmailSettings"
        Me.tlpEmailSettings.RowCount = 17
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpEmailSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEmailSettings.Size = New System.Drawing.Size(780, 523)
        Me.tlpEmailSettings.TabIndex = 118
        '
        'txtHostName
        '
        Me.txtHostName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHostName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHostName.Location = New System.Drawing.Point(276, 16)
        Me.txtHostName.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.txtHostName.Name = "txtHostName"
        Me.txtHostName.Size = New System.Drawing.Size(501, 22)
        Me.txtHostName.TabIndex = 35
        Me.txtHostName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHostName
        '
        Me.lblHostName.AutoSize = True
        Me.lblHostName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHostName.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHostName.Location = New System.Drawing.Point(3, 11)
        Me.lblHostName.Margin = New System.Windows.Forms.Padding(3)
        Me.lblHostName.Name = "lblHostName"
        Me.lblHostName.Size = New System.Drawing.Size(267, 26)
        Me.lblHostName.TabIndex = 14
        Me.lblHostName.Text = "Host Name"
        Me.lblHostName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPortNum
        '
        Me.lblPortNum.AutoSize = True
        Me.lblPortNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPortNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortNum.Location = New System.Drawing.Point(3, 59)
        Me.lblPortNum.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPortNum.Name = "lblPortNum"
        Me.lblPortNum.Size = New System.Drawing.Size(267, 26)
        Me.lblPortNum.TabIndex = 16
        Me.lblPortNum.Text = "Port Number"
        Me.lblPortNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(3, 107)
        Me.lblUserName.Margin = New System.Windows.Forms.Padding(3)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(267, 26)
        Me.lblUserName.TabIndex = 18
        Me.lblUserName.Text = "User Name"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(3, 155)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(267, 26)
        Me.lblPassword.TabIndex = 20
        Me.lblPassword.Text = "Password"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromName
        '
        Me.lblFromName.AutoSize = True
        Me.lblFromName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFromName.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromName.Location = New System.Drawing.Point(3, 203)
        Me.lblFromName.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFromName.Name = "lblFromName"
        Me.lblFromName.Size = New System.Drawing.Size(267, 26)
        Me.lblFromName.TabIndex = 25
        Me.lblFromName.Text = """From"" Name"
        Me.lblFromName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromAddress
        '
        Me.lblFromAddress.AutoSize = True
        Me.lblFromAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFromAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromAddress.Location = New System.Drawing.Point(3, 251)
        Me.lblFromAddress.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFromAddress.Name = "lblFromAddress"
        Me.lblFromAddress.Size = New System.Drawing.Size(267, 26)
        Me.lblFromAddress.TabIndex = 27
        Me.lblFromAddress.Text = """From"" Address"
        Me.lblFromAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEnableSSL
        '
        Me.chkEnableSSL.AutoSize = True
        Me.chkEnableSSL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEnableSSL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkEnableSSL.Location = New System.Drawing.Point(30, 297)
        Me.chkEnableSSL.Margin = New System.Windows.Forms.Padding(30, 1, 15, 1)
        Me.chkEnableSSL.Name = "chkEnableSSL"
        Me.chkEnableSSL.Size = New System.Drawing.Size(228, 30)
        Me.chkEnableSSL.TabIndex = 28
        Me.chkEnableSSL.Text = "Enable SSL"
        Me.chkEnableSSL.UseVisualStyleBackColor = True
        '
        'chkUseDefaultCredentials
        '
        Me.chkUseDefaultCredentials.AutoSize = True
        Me.chkUseDefaultCredentials.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseDefaultCredentials.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkUseDefaultCredentials.Location = New System.Drawing.Point(288, 299)
        Me.chkUseDefaultCredentials.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.chkUseDefaultCredentials.Name = "chkUseDefaultCredentials"
        Me.chkUseDefaultCredentials.Size = New System.Drawing.Size(149, 26)
        Me.chkUseDefaultCredentials.TabIndex = 29
        Me.chkUseDefaultCredentials.Text = "Use Default Credentials    "
        Me.chkUseDefaultCredentials.UseVisualStyleBackColor = True
        '
        'txtFromAddress
        '
        Me.txtFromAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFromAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromAddress.Location = New System.Drawing.Point(276, 256)
        Me.txtFromAddress.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.txtFromAddress.Name = "txtFromAddress"
        Me.txtFromAddress.Size = New System.Drawing.Size(501, 22)
        Me.txtFromAddress.TabIndex = 30
        Me.txtFromAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFromName
        '
        Me.txtFromName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFromName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromName.Location = New System.Drawing.Point(276, 208)
        Me.txtFromName.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.txtFromName.Name = "txtFromName"
        Me.txtFromName.Size = New System.Drawing.Size(501, 22)
        Me.txtFromName.TabIndex = 31
        Me.txtFromName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUserName
        '
        Me.txtUserName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(276, 112)
        Me.txtUserName.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(501, 22)
        Me.txtUserName.TabIndex = 33
        Me.txtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudPortNumber
        '
        Me.nudPortNumber.Dock = System.Windows.Forms.DockStyle.Left
        Me.nudPortNumber.Location = New System.Drawing.Point(276, 64)
        Me.nudPortNumber.Margin = New System.Windows.Forms.Padding(3, 8, 2, 1)
        Me.nudPortNumber.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudPortNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPortNumber.Name = "nudPortNumber"
        Me.nudPortNumber.Size = New System.Drawing.Size(75, 20)
        Me.nudPortNumber.TabIndex = 34
        Me.nudPortNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudPortNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnEnterEmailPassword
        '
        Me.btnEnterEmailPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEnterEmailPassword.Location = New System.Drawing.Point(292, 158)
        Me.btnEnterEmailPassword.Margin = New System.Windows.Forms.Padding(19, 6, 19, 6)
        Me.btnEnterEmailPassword.Name = "btnEnterEmailPassword"
        Me.btnEnterEmailPassword.Size = New System.Drawing.Size(469, 20)
        Me.btnEnterEmailPassword.TabIndex = 37
        Me.btnEnterEmailPassword.Text = "Enter Password"
        Me.btnEnterEmailPassword.UseVisualStyleBackColor = True
        '
        'btnTestEmailMessage
        '
        Me.tlpEmailSettings.SetColumnSpan(Me.btnTestEmailMessage, 2)
        Me.btnTestEmailMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTestEmailMessage.Location = New System.Drawing.Point(75, 350)
        Me.btnTestEmailMessage.Margin = New System.Windows.Forms.Padding(75, 6, 75, 6)
        Me.btnTestEmailMessage.Name = "btnTestEmailMessage"
        Me.btnTestEmailMessage.Size = New System.Drawing.Size(630, 20)
        Me.btnTestEmailMessage.TabIndex = 36
        Me.btnTestEmailMessage.Text = "Create Test E-Mail Message"
        Me.btnTestEmailMessage.UseVisualStyleBackColor = True
        '
        'stiEmailSettings
        '
        Me.stiEmailSettings.AttachedControl = Me.SuperTabControlPanel8
        Me.stiEmailSettings.GlobalItem = False
        Me.stiEmailSettings.Name = "stiEmailSettings"
        Me.stiEmailSettings.Text = "E-Mail Settings"
        Me.stiEmailSettings.Visible = False
        '
        'SuperTabControlPanel12
        '
        Me.SuperTabControlPanel12.Controls.Add(Me.tlpMiscSettings)
        Me.SuperTabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel12.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel12.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SuperTabControlPanel12.Name = "SuperTabControlPanel12"
        Me.SuperTabControlPanel12.Size = New System.Drawing.Size(780, 523)
        Me.SuperTabControlPanel12.TabIndex = 0
        Me.SuperTabControlPanel12.TabItem = Me.stiMiscSettings
        '
        'tlpMiscSettings
        '
        Me.tlpMiscSettings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpMiscSettings.ColumnCount = 10
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpMiscSettings.Controls.Add(Me.chkAutoCompactFarmFiles, 3, 9)
        Me.tlpMiscSettings.Controls.Add(Me.chkShow_Outputs_Capture, 2, 16)
        Me.tlpMiscSettings.Controls.Add(Me.chkConfirmSave, 2, 8)
        Me.tlpMiscSettings.Controls.Add(Me.chkSaveReminderOnExit, 2, 7)
        Me.tlpMiscSettings.Controls.Add(Me.chkAutoSave, 3, 6)
        Me.tlpMiscSettings.Controls.Add(Me.chkPredDMI_GrowingAnimal_Bias_Adj, 1, 4)
        Me.tlpMiscSettings.Controls.Add(Me.btnSetSpecialFilePath, 1, 2)
        Me.tlpMiscSettings.Controls.Add(Me.lblSpecialVersionFilePath, 0, 1)
        Me.tlpMiscSettings.Controls.Add(Me.lblSpecialVersionPathLocation, 0, 0)
        Me.tlpMiscSettings.Controls.Add(Me.chkJALNENEX_Testing_Mode, 3, 18)
        Me.tlpMiscSettings.Controls.Add(Me.lblLab, 1, 11)
        Me.tlpMiscSettings.Controls.Add(Me.cboLab, 5, 11)
        Me.tlpMiscSettings.Controls.Add(Me.chkAutoCheck_JALNENEX_Feeds, 1, 13)
        Me.tlpMiscSettings.Controls.Add(Me.chkAutoCheck_Users_Guide, 1, 14)
        Me.tlpMiscSettings.Controls.Add(Me.lblTestSettings, 1, 19)
        Me.tlpMiscSettings.Controls.Add(Me.txtTestSettings, 3, 19)
        Me.tlpMiscSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMiscSettings.Location = New System.Drawing.Point(0, 0)
        Me.tlpMiscSettings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpMiscSettings.Name = "tlpMiscSettings"
        Me.tlpMiscSettings.RowCount = 20
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMiscSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.tlpMiscSettings.Size = New System.Drawing.Size(780, 523)
        Me.tlpMiscSettings.TabIndex = 0
        '
        'chkAutoCompactFarmFiles
        '
        Me.chkAutoCompactFarmFiles.AutoSize = True
        Me.chkAutoCompactFarmFiles.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpMiscSettings.SetColumnSpan(Me.chkAutoCompactFarmFiles, 4)
        Me.chkAutoCompactFarmFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoCompactFarmFiles.Location = New System.Drawing.Point(236, 237)
        Me.chkAutoCompactFarmFiles.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkAutoCompactFarmFiles.Name = "chkAutoCompactFarmFiles"
        Me.chkAutoCompactFarmFiles.Size = New System.Drawing.Size(308, 23)
        Me.chkAutoCompactFarmFiles.TabIndex = 139
        Me.chkAutoCompactFarmFiles.Text = "Automatically Compact Farm Files"
        Me.chkAutoCompactFarmFiles.UseVisualStyleBackColor = True
        '
        'chkShow_Outputs_Capture
        '
        Me.chkShow_Outputs_Capture.AutoSize = True
        Me.chkShow_Outputs_Capture.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpMiscSettings.SetColumnSpan(Me.chkShow_Outputs_Capture, 6)
        Me.chkShow_Outputs_Capture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShow_Outputs_Capture.Location = New System.Drawing.Point(158, 410)
        Me.chkShow_Outputs_Capture.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkShow_Outputs_Capture.Name = "chkShow_Outputs_Capture"
        Me.chkShow_Outputs_Capture.Size = New System.Drawing.Size(464, 23)
        Me.chkShow_Outputs_Capture.TabIndex = 138
        Me.chkShow_Outputs_Capture.Text = "Show Outputs Capture"
        Me.chkShow_Outputs_Capture.UseVisualStyleBackColor = True
        '
        'chkConfirmSave
        '
        Me.chkConfirmSave.AutoSize = True
        Me.chkConfirmSave.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpMiscSettings.SetColumnSpan(Me.chkConfirmSave, 6)
        Me.chkConfirmSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkConfirmSave.Location = New System.Drawing.Point(158, 208)
        Me.chkConfirmSave.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkConfirmSave.Name = "chkConfirmSave"
        Me.chkConfirmSave.Size = New System.Drawing.Size(464, 23)
        Me.chkConfirmSave.TabIndex = 131
        Me.chkConfirmSave.Text = "Ask for Confirmation Before Saving?"
        Me.chkConfirmSave.UseVisualStyleBackColor = True
        '
        'chkSaveReminderOnExit
        '
        Me.chkSaveReminderOnExit.AutoSize = True
        Me.chkSaveReminderOnExit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpMiscSettings.SetColumnSpan(Me.chkSaveReminderOnExit, 6)
        Me.chkSaveReminderOnExit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSaveReminderOnExit.Location = New System.Drawing.Point(158, 179)
        Me.chkSaveReminderOnExit.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkSaveReminderOnExit.Name = "chkSaveReminderOnExit"
        Me.chkSaveReminderOnExit.Size = New System.Drawing.Size(464, 23)
        Me.chkSaveReminderOnExit.TabIndex = 130
        Me.chkSaveReminderOnExit.Text = "Give Save Reminder on Program Exit?"
        Me.chkSaveReminderOnExit.UseVisualStyleBackColor = True
        '
        'chkAutoSave
        '
        Me.chkAutoSave.AutoCheck = False
        Me.chkAutoSave.AutoSize = True
        Me.chkAutoSave.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpMiscSettings.SetColumnSpan(Me.chkAutoSave, 4)
        Me.chkAutoSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoSave.Location = New System.Drawing.Point(236, 150)
        Me.chkAutoSave.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkAutoSave.Name = "chkAutoSave"
        Me.chkAutoSave.Size = New System.Drawing.Size(308, 23)
        Me.chkAutoSave.TabIndex = 129
        Me.chkAutoSave.Text = "Auto-Save Farms"
        Me.chkAutoSave.UseVisualStyleBackColor = True
        '
        'chkPredDMI_GrowingAnimal_Bias_Adj
        '
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.AutoSize = True
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpMiscSettings.SetColumnSpan(Me.chkPredDMI_GrowingAnimal_Bias_Adj, 8)
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.Location = New System.Drawing.Point(93, 103)
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.Margin = New System.Windows.Forms.Padding(15, 4, 15, 4)
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.Name = "chkPredDMI_GrowingAnimal_Bias_Adj"
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.Size = New System.Drawing.Size(594, 21)
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.TabIndex = 127
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.Text = "Predicted DMI Bias Adjustment for Growing Animals"
        Me.chkPredDMI_GrowingAnimal_Bias_Adj.UseVisualStyleBackColor = True
        '
        'btnSetSpecialFilePath
        '
        Me.tlpMiscSettings.SetColumnSpan(Me.btnSetSpecialFilePath, 8)
        Me.btnSetSpecialFilePath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSetSpecialFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetSpecialFilePath.Location = New System.Drawing.Point(82, 55)
        Me.btnSetSpecialFilePath.Margin = New System.Windows.Forms.Padding(4, 4, 4, 0)
        Me.btnSetSpecialFilePath.Name = "btnSetSpecialFilePath"
        Me.btnSetSpecialFilePath.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.btnSetSpecialFilePath.Size = New System.Drawing.Size(616, 25)
        Me.btnSetSpecialFilePath.TabIndex = 60
        Me.btnSetSpecialFilePath.Text = "Set Special Version File Location"
        Me.btnSetSpecialFilePath.UseVisualStyleBackColor = True
        '
        'lblSpecialVersionFilePath
        '
        Me.lblSpecialVersionFilePath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tlpMiscSettings.SetColumnSpan(Me.lblSpecialVersionFilePath, 10)
        Me.lblSpecialVersionFilePath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSpecialVersionFilePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecialVersionFilePath.Location = New System.Drawing.Point(7, 37)
        Me.lblSpecialVersionFilePath.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.lblSpecialVersionFilePath.Name = "lblSpecialVersionFilePath"
        Me.lblSpecialVersionFilePath.Padding = New System.Windows.Forms.Padding(4, 4, 0, 0)
        Me.lblSpecialVersionFilePath.Size = New System.Drawing.Size(766, 6)
        Me.lblSpecialVersionFilePath.TabIndex = 59
        Me.lblSpecialVersionFilePath.Text = "JALNENEX Special File Location"
        '
        'lblSpecialVersionPathLocation
        '
        Me.lblSpecialVersionPathLocation.AutoSize = True
        Me.tlpMiscSettings.SetColumnSpan(Me.lblSpecialVersionPathLocation, 10)
        Me.lblSpecialVersionPathLocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSpecialVersionPathLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecialVersionPathLocation.Location = New System.Drawing.Point(4, 4)
        Me.lblSpecialVersionPathLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.lblSpecialVersionPathLocation.Name = "lblSpecialVersionPathLocation"
        Me.lblSpecialVersionPathLocation.Size = New System.Drawing.Size(772, 21)
        Me.lblSpecialVersionPathLocation.TabIndex = 58
        Me.lblSpecialVersionPathLocation.Text = "Special Version File Lcoation"
        Me.lblSpecialVersionPathLocation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkJALNENEX_Testing_Mode
        '
        Me.chkJALNENEX_Testing_Mode.AutoSize = True
        Me.chkJALNENEX_Testing_Mode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpMiscSettings.SetColumnSpan(Me.chkJALNENEX_Testing_Mode, 4)
        Me.chkJALNENEX_Testing_Mode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkJALNENEX_Testing_Mode.Location = New System.Drawing.Point(236, 468)
        Me.chkJALNENEX_Testing_Mode.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.chkJALNENEX_Testing_Mode.Name = "chkJALNENEX_Testing_Mode"
        Me.chkJALNENEX_Testing_Mode.Size = New System.Drawing.Size(308, 23)
        Me.chkJALNENEX_Testing_Mode.TabIndex = 128
        Me.chkJALNENEX_Testing_Mode.Text = "JALNENEX Testing Mode"
        Me.chkJALNENEX_Testing_Mode.UseVisualStyleBackColor = True
        '
        'lblLab
        '
        Me.lblLab.AutoSize = True
        Me.tlpMiscSettings.SetColumnSpan(Me.lblLab, 4)
        Me.lblLab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLab.Location = New System.Drawing.Point(81, 285)
        Me.lblLab.Margin = New System.Windows.Forms.Padding(3)
        Me.lblLab.Name = "lblLab"
        Me.lblLab.Size = New System.Drawing.Size(306, 23)
        Me.lblLab.TabIndex = 132
        Me.lblLab.Text = "Lab Normally Worked With:"
        Me.lblLab.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLab
        '
        Me.tlpMiscSettings.SetColumnSpan(Me.cboLab, 3)
        Me.cboLab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboLab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLab.FormattingEnabled = True
        Me.cboLab.Items.AddRange(New Object() {"DairyOne", "DairyLand", "CVAS", "Rock River", "3rlab", "Other"})
        Me.cboLab.Location = New System.Drawing.Point(392, 287)
        Me.cboLab.Margin = New System.Windows.Forms.Padding(2, 5, 2, 1)
        Me.cboLab.Name = "cboLab"
        Me.cboLab.Size = New System.Drawing.Size(230, 21)
        Me.cboLab.TabIndex = 133
        '
        'chkAutoCheck_JALNENEX_Feeds
        '
        Me.chkAutoCheck_JALNENEX_Feeds.AutoSize = True
        Me.chkAutoCheck_JALNENEX_Feeds.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpMiscSettings.SetColumnSpan(Me.chkAutoCheck_JALNENEX_Feeds, 8)
        Me.chkAutoCheck_JALNENEX_Feeds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoCheck_JALNENEX_Feeds.Location = New System.Drawing.Point(95, 333)
        Me.chkAutoCheck_JALNENEX_Feeds.Margin = New System.Windows.Forms.Padding(17, 3, 17, 3)
        Me.chkAutoCheck_JALNENEX_Feeds.Name = "chkAutoCheck_JALNENEX_Feeds"
        Me.chkAutoCheck_JALNENEX_Feeds.Size = New System.Drawing.Size(590, 23)
        Me.chkAutoCheck_JALNENEX_Feeds.TabIndex = 134
        Me.chkAutoCheck_JALNENEX_Feeds.Text = "Automatically Check for Latest JALNENEX Feeds Feedbank (Recommended)"
        Me.chkAutoCheck_JALNENEX_Feeds.UseVisualStyleBackColor = True
        '
        'chkAutoCheck_Users_Guide
        '
        Me.chkAutoCheck_Users_Guide.AutoSize = True
        Me.chkAutoCheck_Users_Guide.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpMiscSettings.SetColumnSpan(Me.chkAutoCheck_Users_Guide, 8)
        Me.chkAutoCheck_Users_Guide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoCheck_Users_Guide.Location = New System.Drawing.Point(95, 362)
        Me.chkAutoCheck_Users_Guide.Margin = New System.Windows.Forms.Padding(17, 3, 17, 3)
        Me.chkAutoCheck_Users_Guide.Name = "chkAutoCheck_Users_Guide"
        Me.chkAutoCheck_Users_Guide.Size = New System.Drawing.Size(590, 23)
        Me.chkAutoCheck_Users_Guide.TabIndex = 135
        Me.chkAutoCheck_Users_Guide.Text = "Automatically Check for Latest User's Guide (Recommended)"
        Me.chkAutoCheck_Users_Guide.UseVisualStyleBackColor = True
        '
        'lblTestSettings
        '
        Me.lblTestSettings.AutoSize = True
        Me.tlpMiscSettings.SetColumnSpan(Me.lblTestSettings, 2)
        Me.lblTestSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTestSettings.Location = New System.Drawing.Point(81, 497)
        Me.lblTestSettings.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTestSettings.Name = "lblTestSettings"
        Me.lblTestSettings.Size = New System.Drawing.Size(150, 23)
        Me.lblTestSettings.TabIndex = 136
        Me.lblTestSettings.Text = "Test Settings"
        Me.lblTestSettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTestSettings
        '
        Me.tlpMiscSettings.SetColumnSpan(Me.txtTestSettings, 6)
        Me.txtTestSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTestSettings.Location = New System.Drawing.Point(241, 500)
        Me.txtTestSettings.Margin = New System.Windows.Forms.Padding(7, 6, 20, 6)
        Me.txtTestSettings.Name = "txtTestSettings"
        Me.txtTestSettings.Size = New System.Drawing.Size(441, 20)
        Me.txtTestSettings.TabIndex = 137
        '
        'stiMiscSettings
        '
        Me.stiMiscSettings.AttachedControl = Me.SuperTabControlPanel12
        Me.stiMiscSettings.GlobalItem = False
        Me.stiMiscSettings.Name = "stiMiscSettings"
        Me.stiMiscSettings.Text = "Misc Settings"
        Me.stiMiscSettings.Visible = False
        '
        'SuperTabControlPanel17
        '
        Me.SuperTabControlPanel17.Controls.Add(Me.TableLayoutPanel2)
        Me.SuperTabControlPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel17.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel17.Name = "SuperTabControlPanel17"
        Me.SuperTabControlPanel17.Size = New System.Drawing.Size(538, 523)
        Me.SuperTabControlPanel17.TabIndex = 0
        Me.SuperTabControlPanel17.TabItem = Me.stiCalculationSettings
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutPanel2.ColumnCount = 8
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel2.Controls.Add(Me.grpEnvTempImportSettings, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCalculationSettings, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(538, 523)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'grpEnvTempImportSettings
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.grpEnvTempImportSettings, 8)
        Me.grpEnvTempImportSettings.Controls.Add(Me.TableLayoutPanel3)
        Me.grpEnvTempImportSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpEnvTempImportSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEnvTempImportSettings.Location = New System.Drawing.Point(2, 61)
        Me.grpEnvTempImportSettings.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.grpEnvTempImportSettings.Name = "grpEnvTempImportSettings"
        Me.grpEnvTempImportSettings.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.TableLayoutPanel2.SetRowSpan(Me.grpEnvTempImportSettings, 2)
        Me.grpEnvTempImportSettings.Size = New System.Drawing.Size(534, 150)
        Me.grpEnvTempImportSettings.TabIndex = 128
        Me.grpEnvTempImportSettings.TabStop = False
        Me.grpEnvTempImportSettings.Text = "Environmental Template Import Settings"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.lblEnvTempImportSettingExplanation, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.radImportEnvByWtdAvg, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.radImportEnvByLinearInterp, 1, 4)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(2, 14)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(530, 135)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'lblEnvTempImportSettingExplanation
        '
        Me.lblEnvTempImportSettingExplanation.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.lblEnvTempImportSettingExplanation, 3)
        Me.lblEnvTempImportSettingExplanation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEnvTempImportSettingExplanation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnvTempImportSettingExplanation.Location = New System.Drawing.Point(30, 16)
        Me.lblEnvTempImportSettingExplanation.Margin = New System.Windows.Forms.Padding(30, 0, 30, 0)
        Me.lblEnvTempImportSettingExplanation.Name = "lblEnvTempImportSettingExplanation"
        Me.lblEnvTempImportSettingExplanation.Size = New System.Drawing.Size(470, 53)
        Me.lblEnvTempImportSettingExplanation.TabIndex = 127
        Me.lblEnvTempImportSettingExplanation.Text = "How do you want to import the Environmental Template values into the Periods of a " &
    "Cattle Group?"
        Me.lblEnvTempImportSettingExplanation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radImportEnvByWtdAvg
        '
        Me.radImportEnvByWtdAvg.AutoSize = True
        Me.radImportEnvByWtdAvg.Checked = True
        Me.radImportEnvByWtdAvg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radImportEnvByWtdAvg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radImportEnvByWtdAvg.Location = New System.Drawing.Point(145, 84)
        Me.radImportEnvByWtdAvg.Margin = New System.Windows.Forms.Padding(13, 3, 13, 3)
        Me.radImportEnvByWtdAvg.Name = "radImportEnvByWtdAvg"
        Me.radImportEnvByWtdAvg.Size = New System.Drawing.Size(239, 20)
        Me.radImportEnvByWtdAvg.TabIndex = 0
        Me.radImportEnvByWtdAvg.TabStop = True
        Me.radImportEnvByWtdAvg.Text = "Import as Stair Step"
        Me.radImportEnvByWtdAvg.UseVisualStyleBackColor = True
        '
        'radImportEnvByLinearInterp
        '
        Me.radImportEnvByLinearInterp.AutoSize = True
        Me.radImportEnvByLinearInterp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radImportEnvByLinearInterp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radImportEnvByLinearInterp.Location = New System.Drawing.Point(145, 110)
        Me.radImportEnvByLinearInterp.Margin = New System.Windows.Forms.Padding(13, 3, 13, 3)
        Me.radImportEnvByLinearInterp.Name = "radImportEnvByLinearInterp"
        Me.radImportEnvByLinearInterp.Size = New System.Drawing.Size(239, 22)
        Me.radImportEnvByLinearInterp.TabIndex = 1
        Me.radImportEnvByLinearInterp.Text = "Import as Straight Line"
        Me.radImportEnvByLinearInterp.UseVisualStyleBackColor = True
        '
        'lblCalculationSettings
        '
        Me.lblCalculationSettings.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblCalculationSettings, 8)
        Me.lblCalculationSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCalculationSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalculationSettings.Location = New System.Drawing.Point(4, 4)
        Me.lblCalculationSettings.Margin = New System.Windows.Forms.Padding(4)
        Me.lblCalculationSettings.Name = "lblCalculationSettings"
        Me.lblCalculationSettings.Size = New System.Drawing.Size(530, 22)
        Me.lblCalculationSettings.TabIndex = 125
        Me.lblCalculationSettings.Text = "Calculation Settings"
        Me.lblCalculationSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stiCalculationSettings
        '
        Me.stiCalculationSettings.AttachedControl = Me.SuperTabControlPanel17
        Me.stiCalculationSettings.GlobalItem = False
        Me.stiCalculationSettings.Name = "stiCalculationSettings"
        Me.stiCalculationSettings.Text = "Calculation Settings"
        '
        'SuperTabControlPanel10
        '
        Me.SuperTabControlPanel10.Controls.Add(Me.tlpOptSettings)
        Me.SuperTabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel10.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel10.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SuperTabControlPanel10.Name = "SuperTabControlPanel10"
        Me.SuperTabControlPanel10.Size = New System.Drawing.Size(538, 523)
        Me.SuperTabControlPanel10.TabIndex = 0
        Me.SuperTabControlPanel10.TabItem = Me.stiOptimizerSettings
        '
        'tlpOptSettings
        '
        Me.tlpOptSettings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpOptSettings.ColumnCount = 10
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptSettings.Controls.Add(Me.chkAdvOptShowAmtChanges, 1, 5)
        Me.tlpOptSettings.Controls.Add(Me.chkShowOptimizerHelpButtons, 1, 3)
        Me.tlpOptSettings.Controls.Add(Me.lblNumIterations, 0, 1)
        Me.tlpOptSettings.Controls.Add(Me.nudNumIterations, 7, 1)
        Me.tlpOptSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpOptSettings.Location = New System.Drawing.Point(0, 0)
        Me.tlpOptSettings.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.tlpOptSettings.Name = "tlpOptSettings"
        Me.tlpOptSettings.RowCount = 13
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpOptSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOptSettings.Size = New System.Drawing.Size(538, 523)
        Me.tlpOptSettings.TabIndex = 0
        '
        'chkAdvOptShowAmtChanges
        '
        Me.chkAdvOptShowAmtChanges.AutoSize = True
        Me.chkAdvOptShowAmtChanges.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpOptSettings.SetColumnSpan(Me.chkAdvOptShowAmtChanges, 8)
        Me.chkAdvOptShowAmtChanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAdvOptShowAmtChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdvOptShowAmtChanges.Location = New System.Drawing.Point(57, 149)
        Me.chkAdvOptShowAmtChanges.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdvOptShowAmtChanges.Name = "chkAdvOptShowAmtChanges"
        Me.chkAdvOptShowAmtChanges.Size = New System.Drawing.Size(416, 21)
        Me.chkAdvOptShowAmtChanges.TabIndex = 127
        Me.chkAdvOptShowAmtChanges.Text = "Show Optimizer Trial Feed Amounts (Advanced)"
        Me.chkAdvOptShowAmtChanges.UseVisualStyleBackColor = True
        Me.chkAdvOptShowAmtChanges.Visible = False
        '
        'chkShowOptimizerHelpButtons
        '
        Me.chkShowOptimizerHelpButtons.AutoSize = True
        Me.chkShowOptimizerHelpButtons.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tlpOptSettings.SetColumnSpan(Me.chkShowOptimizerHelpButtons, 8)
        Me.chkShowOptimizerHelpButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowOptimizerHelpButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowOptimizerHelpButtons.Location = New System.Drawing.Point(57, 91)
        Me.chkShowOptimizerHelpButtons.Margin = New System.Windows.Forms.Padding(4)
        Me.chkShowOptimizerHelpButtons.Name = "chkShowOptimizerHelpButtons"
        Me.chkShowOptimizerHelpButtons.Size = New System.Drawing.Size(416, 21)
        Me.chkShowOptimizerHelpButtons.TabIndex = 126
        Me.chkShowOptimizerHelpButtons.Text = "Show Optimizer Help Buttons (Regular)"
        Me.chkShowOptimizerHelpButtons.UseVisualStyleBackColor = True
        '
        'lblNumIterations
        '
        Me.lblNumIterations.AutoSize = True
        Me.tlpOptSettings.SetColumnSpan(Me.lblNumIterations, 7)
        Me.lblNumIterations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNumIterations.Location = New System.Drawing.Point(4, 35)
        Me.lblNumIterations.Margin = New System.Windows.Forms.Padding(4, 6, 7, 4)
        Me.lblNumIterations.Name = "lblNumIterations"
        Me.lblNumIterations.Size = New System.Drawing.Size(360, 19)
        Me.lblNumIterations.TabIndex = 116
        Me.lblNumIterations.Text = "Number of Optimizer Iterations (Regular)"
        Me.lblNumIterations.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudNumIterations
        '
        Me.tlpOptSettings.SetColumnSpan(Me.nudNumIterations, 2)
        Me.nudNumIterations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nudNumIterations.Location = New System.Drawing.Point(375, 35)
        Me.nudNumIterations.Margin = New System.Windows.Forms.Padding(4, 6, 15, 3)
        Me.nudNumIterations.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNumIterations.Name = "nudNumIterations"
        Me.nudNumIterations.Size = New System.Drawing.Size(87, 20)
        Me.nudNumIterations.TabIndex = 117
        Me.nudNumIterations.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudNumIterations.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'stiOptimizerSettings
        '
        Me.stiOptimizerSettings.AttachedControl = Me.SuperTabControlPanel10
        Me.stiOptimizerSettings.GlobalItem = False
        Me.stiOptimizerSettings.Name = "stiOptimizerSettings"
        Me.stiOptimizerSettings.Text = "Optimizer Settings"
        Me.stiOptimizerSettings.Visible = False
        '
        'SuperTabControlPanel11
        '
        Me.SuperTabControlPanel11.Controls.Add(Me.tlpRO_Templates)
        Me.SuperTabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel11.Location = New System.Drawing.Point(142, 0)
        Me.SuperTabControlPanel11.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SuperTabControlPanel11.Name = "SuperTabControlPanel11"
        Me.SuperTabControlPanel11.Size = New System.Drawing.Size(538, 523)
        Me.SuperTabControlPanel11.TabIndex = 0
        Me.SuperTabControlPanel11.TabItem = Me.stiRO_Templates
        '
        'tlpRO_Templates
        '
        Me.tlpRO_Templates.BackColor = System.Drawing.Color.WhiteSmoke
    End Sub

End Class
