Partial Class frmSettingsAndPrefs
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        FolderBrowser = New FolderBrowserDialog()
        OpenFileDialog = New OpenFileDialog()
        ColorDialog = New ColorDialog()
        FontDialog = New FontDialog()
        stcSettings = New DevComponents.DotNetBar.SuperTabControl()
        SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpProgramSettings = New TableLayoutPanel()
        txtMinorCurrencyUnits = New TextBox()
        lblMinorCurrency = New Label()
        lblJALNENEXFolderLocation = New Label()
        lblUnits = New Label()
        lblCurrency = New Label()
        txtCurrencyUnits = New TextBox()
        lblMinerals = New Label()
        lblComposites = New Label()
        cboCompDecFormat = New ComboBox()
        cboMinDecFormat = New ComboBox()
        lblJALNENEXFolder = New Label()
        btn_Set_JALNENEX_Pro_Folder = New Button()
        btn_Backup_JALNENEX_Pro_Folder = New Button()
        lblDefaultOpeningScreen = New Label()
        lblAnnouncements_Check_Rate = New Label()
        cboAnnouncements_Check_Rate = New ComboBox()
        btnView_Latest_Announcements = New Button()
        lblMetric = New Label()
        cboUnits = New ComboBox()
        lblFeedDecimalFormats = New Label()
        lblEnergy = New Label()
        cboEnergyUnits = New ComboBox()
        lblForages = New Label()
        cboForageDecFormat = New ComboBox()
        lblConcentrates = New Label()
        cboConcDecFormat = New ComboBox()
        cboDefaultOpeningScreen = New ComboBox()
        stiProgramSettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpUserInfo = New TableLayoutPanel()
        lblUserID = New Label()
        fpUserInfo = New FarPoint.Win.Spread.FpSpread()
        fpUserInfo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        txtUserID = New TextBox()
        btnSetUserID = New Button()
        btnTesting = New Button()
        btnImportSettings = New Button()
        stiUserInfo = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel18 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpAdvancedSettings = New TableLayoutPanel()
        tlpLanguage = New TableLayoutPanel()
        cboLanguage = New ComboBox()
        lblLanguage = New Label()
        chkUseRegionalSettings = New CheckBox()
        stiAdvancedSettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpReportSettings = New TableLayoutPanel()
        chkShow_CR_Grid_Lines = New CheckBox()
        lblDisclaimer = New Label()
        lblZoom = New Label()
        cboZoom = New ComboBox()
        lblHeader = New Label()
        cboHeader = New ComboBox()
        cboFooter = New ComboBox()
        lblFooter = New Label()
        txtDisclaimer = New TextBox()
        chkShowRationResultsReportStatus = New CheckBox()
        chkShowUnfedFeedsOnReports = New CheckBox()
        btnEditDisclaimer = New Button()
        btnUseDefaultDisclaimer = New Button()
        chkUseDisclaimer = New CheckBox()
        chkRationGrid_ShowCostPerHead = New CheckBox()
        chkShow_Feed_Price_Column_On_Custom_Report = New CheckBox()
        lblCustomReportTags = New Label()
        txtCustomReportTags = New TextBox()
        stiReportSettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpFontsColors = New TableLayoutPanel()
        lblRowHeightMultiplier = New Label()
        btnProgramFontEmphatic = New Button()
        lblIndicatorCellBackColors = New Label()
        lblGridRowColors = New Label()
        lblProgramFont = New Label()
        tlpGradientColors = New TableLayoutPanel()
        lblValidBackColor = New Label()
        lblErrorBackColor = New Label()
        panErrorBackColor = New Panel()
        panValidBackColor = New Panel()
        btnErrorBackColor = New Button()
        btnValidBackColor = New Button()
        tlpGridRowColors = New TableLayoutPanel()
        lblEvenRowColor = New Label()
        lblOddRowColor = New Label()
        panOddRowColor = New Panel()
        panEvenRowColor = New Panel()
        btnOddRowColor = New Button()
        btnEvenRowColor = New Button()
        btnProgramFont = New Button()
        txtProgramFont = New TextBox()
        btnRowColorsDefaults = New Button()
        btnDefaultIndicatorCellBackColors = New Button()
        chkGradientShading = New CheckBox()
        txtProgramFontEmphatic = New TextBox()
        nudRowHeightMultiplier = New NumericUpDown()
        stiFontsAndColors = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel15 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpCompanySettings = New TableLayoutPanel()
        txtAccessCompanyID = New TextBox()
        btnSetAccessCompanyID = New Button()
        lblAccessCompanyID = New Label()
        picSecondaryCompanyLogo = New PictureBox()
        lblSecondaryCompanyLogo = New Label()
        btnNoLogo = New Button()
        btnUseLogo = New Button()
        picCompanyLogo = New PictureBox()
        lblCompanyLogo = New Label()
        btnSetSecondaryCompanyID = New Button()
        txtSecondaryCompanyID = New TextBox()
        lblSecondaryCompanyID = New Label()
        lblCompanyID = New Label()
        txtCompanyID = New TextBox()
        btnSetCompanyID = New Button()
        stiCompanySettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel14 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpReconciling = New TableLayoutPanel()
        tlpFeedbanks = New TableLayoutPanel()
        lblFeedbanks_Reconciling = New Label()
        btnFeedbanks_Test_Reconcile = New Button()
        lblFeedbanks_Status = New Label()
        btnSet_Feedbanks_Reconcile_Info = New Button()
        btnClear_Feedbanks_Reconcile_Info = New Button()
        lstFeedbanks = New ListBox()
        lblFeedbanks = New Label()
        tlpFeedPricing = New TableLayoutPanel()
        lbl_FPs_Reconcile = New Label()
        lblFPs_Reconcile_Type = New Label()
        btnFPs_Test_Reconcile = New Button()
        cboFPs_Reconcile_Type = New ComboBox()
        lblFPs_Status = New Label()
        btnSet_FPs_Reconcile_Info = New Button()
        btnClear_FPs_Reconcile_Info = New Button()
        tlpFarmFeedReconciling = New TableLayoutPanel()
        lblFarm_Feeds_Reconciling = New Label()
        chkFarm_Feeds_Reconciling = New CheckBox()
        stiReconciling = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel13 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpSignature = New TableLayoutPanel()
        cboSignatureBlock_1 = New ComboBox()
        cboSignatureBlock_2 = New ComboBox()
        lblSignatureBlock_2 = New Label()
        lblSignatureBlock_1 = New Label()
        btnRemoveSignature = New Button()
        picSignature = New PictureBox()
        btnSelectSignature = New Button()
        lblAppendSignatureTo = New Label()
        clbSignature_Reports = New CheckedListBox()
        stiSignature = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpEmailSettings = New TableLayoutPanel()
        txtHostName = New TextBox()
        lblHostName = New Label()
        lblPortNum = New Label()
        lblUserName = New Label()
        lblPassword = New Label()
        lblFromName = New Label()
        lblFromAddress = New Label()
        chkEnableSSL = New CheckBox()
        chkUseDefaultCredentials = New CheckBox()
        txtFromAddress = New TextBox()
        txtFromName = New TextBox()
        txtUserName = New TextBox()
        nudPortNumber = New NumericUpDown()
        btnEnterEmailPassword = New Button()
        btnTestEmailMessage = New Button()
        stiEmailSettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel12 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpMiscSettings = New TableLayoutPanel()
        chkAutoCompactFarmFiles = New CheckBox()
        chkShow_Outputs_Capture = New CheckBox()
        chkConfirmSave = New CheckBox()
        chkSaveReminderOnExit = New CheckBox()
        chkAutoSave = New CheckBox()
        chkPredDMI_GrowingAnimal_Bias_Adj = New CheckBox()
        btnSetSpecialFilePath = New Button()
        lblSpecialVersionFilePath = New Label()
        lblSpecialVersionPathLocation = New Label()
        chkJALNENEX_Testing_Mode = New CheckBox()
        lblLab = New Label()
        cboLab = New ComboBox()
        chkAutoCheck_JALNENEX_Feeds = New CheckBox()
        chkAutoCheck_Users_Guide = New CheckBox()
        lblTestSettings = New Label()
        txtTestSettings = New TextBox()
        stiMiscSettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel17 = New DevComponents.DotNetBar.SuperTabControlPanel()
        TableLayoutPanel2 = New TableLayoutPanel()
        grpEnvTempImportSettings = New GroupBox()
        TableLayoutPanel3 = New TableLayoutPanel()
        lblEnvTempImportSettingExplanation = New Label()
        radImportEnvByWtdAvg = New RadioButton()
        radImportEnvByLinearInterp = New RadioButton()
        lblCalculationSettings = New Label()
        stiCalculationSettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel10 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpOptSettings = New TableLayoutPanel()
        chkAdvOptShowAmtChanges = New CheckBox()
        chkShowOptimizerHelpButtons = New CheckBox()
        lblNumIterations = New Label()
        nudNumIterations = New NumericUpDown()
        stiOptimizerSettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel11 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpRO_Templates = New TableLayoutPanel()
        lblDefaultROs = New Label()
        lblDefault_LDC_ROs = New Label()
        lblDefault_LBC_ROs = New Label()
        lblDefault_DC_ROs = New Label()
        lblDefault_RH_ROs = New Label()
        lblDefault_GF_ROs = New Label()
        lblDefault_DP_ROs = New Label()
        btnOpen_RO_Templates_Designer = New Button()
        cbo_LDC_Default_RO_Template = New ComboBox()
        cbo_LBC_Default_RO_Template = New ComboBox()
        cbo_DC_Default_RO_Template = New ComboBox()
        cbo_RH_Default_RO_Template = New ComboBox()
        cbo_GF_Default_RO_Template = New ComboBox()
        cbo_DP_Default_RO_Template = New ComboBox()
        stiRO_Templates = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel9 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpRecipes = New TableLayoutPanel()
        ComboDefinedBy = New ComboBox()
        lblDefinedBy = New Label()
        chkMultipleRecipeScreens = New CheckBox()
        lblAllowMultipleRecipeScreens = New Label()
        chkConfirmSanpshotWorkingSwitch = New CheckBox()
        chkShowSnapshotColumns = New CheckBox()
        chkSpanishFeedingSheets = New CheckBox()
        grpPredDMI_Equation = New GroupBox()
        tlpPredDMI_Equation = New TableLayoutPanel()
        radPredDMI_CNCPS = New RadioButton()
        radPredDMI_NRC = New RadioButton()
        lblFeedingSheet_AltColumnShading = New Label()
        cboFeedingSheet_AltColumnShading = New ComboBox()
        lblSpanishFeedingSheets = New Label()
        lblShowSnapshotColumns = New Label()
        lblConfirmSanpshotWorkingSwitch = New Label()
        grpRationAmountColumns = New GroupBox()
        tlpRationAmountColumns = New TableLayoutPanel()
        chkShowAFJalnenex = New CheckBox()
        chkShowDMJalnenex = New CheckBox()
        chkShowDMPers = New CheckBox()
        chkShowAFPers = New CheckBox()
        grpRationShots = New GroupBox()
        tlp_RationShots = New TableLayoutPanel()
        lblUpdateRS_Feeds = New Label()
        chkUpdateRS_Feeds = New CheckBox()
        lblShowRationShotsWarning = New Label()
        chkShowRationShotsWarning = New CheckBox()
        chkAutoCreateFirstRationShot = New CheckBox()
        lblAutoCreateFirstRationShot = New Label()
        lblRationShotSound = New Label()
        cboRationShotSound = New ComboBox()
        btnPlayRationShotSound = New Button()
        lblRecipes_Max_Feed_Length = New Label()
        nudRecipes_Max_Feed_Length = New NumericUpDown()
        stiRecipesSettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpFeedPasswords = New TableLayoutPanel()
        lblFeedPasswords = New Label()
        lblPrimaryFeedPassword = New Label()
        txtPrimaryFeedPassword = New TextBox()
        chkUsePrimaryAsDefault = New CheckBox()
        lblGlobalPassword = New Label()
        lblGlobalPasswordInfo = New Label()
        btnSetGlobalPassword = New Button()
        btnClearGlobalPassword = New Button()
        btnSetPrimaryFeedPassword = New Button()
        btnClearPrimaryFeedPassword = New Button()
        lstFeedPasswords = New ListBox()
        btnShowHidePasswords = New Button()
        btnAddFeedPassword = New Button()
        btnRemoveFeedPassword = New Button()
        btnMakePrimary = New Button()
        lblUsePrimaryAsDefault = New Label()
        stiFeedPasswords = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpFeedsSettings = New TableLayoutPanel()
        chkAutoCompute_CHO_B3_kd_Rates = New CheckBox()
        chkAutoUpdateOptFCs = New CheckBox()
        chkShowLastUpdateDateColumn = New CheckBox()
        chkConfirmFeedUnlocking = New CheckBox()
        chkAutoOverwriteExistingFeeds = New CheckBox()
        chkConfirmFeedRemoval = New CheckBox()
        chkFeeds_Show_Complete_Feed_ID = New CheckBox()
        stiFeedsSettings = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        tlpRationShots = New TableLayoutPanel()
        SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        SuperTabControlPanel16 = New DevComponents.DotNetBar.SuperTabControlPanel()
        TableLayoutPanel1 = New TableLayoutPanel()
        ToolTip1 = New ToolTip(components)
        chkShowCurrencySymbolInCell = New CheckBox()
        CType(stcSettings, ComponentModel.ISupportInitialize).BeginInit()
        stcSettings.SuspendLayout()
        SuperTabControlPanel2.SuspendLayout()
        tlpProgramSettings.SuspendLayout()
        SuperTabControlPanel1.SuspendLayout()
        tlpUserInfo.SuspendLayout()
        CType(fpUserInfo, ComponentModel.ISupportInitialize).BeginInit()
        CType(fpUserInfo_Sheet1, ComponentModel.ISupportInitialize).BeginInit()
        SuperTabControlPanel18.SuspendLayout()
        tlpAdvancedSettings.SuspendLayout()
        tlpLanguage.SuspendLayout()
        SuperTabControlPanel3.SuspendLayout()
        tlpReportSettings.SuspendLayout()
        SuperTabControlPanel4.SuspendLayout()
        tlpFontsColors.SuspendLayout()
        tlpGradientColors.SuspendLayout()
        tlpGridRowColors.SuspendLayout()
        CType(nudRowHeightMultiplier, ComponentModel.ISupportInitialize).BeginInit()
        SuperTabControlPanel15.SuspendLayout()
        tlpCompanySettings.SuspendLayout()
        CType(picSecondaryCompanyLogo, ComponentModel.ISupportInitialize).BeginInit()
        CType(picCompanyLogo, ComponentModel.ISupportInitialize).BeginInit()
        SuperTabControlPanel14.SuspendLayout()
        tlpReconciling.SuspendLayout()
        tlpFeedbanks.SuspendLayout()
        tlpFeedPricing.SuspendLayout()
        tlpFarmFeedReconciling.SuspendLayout()
        SuperTabControlPanel13.SuspendLayout()
        tlpSignature.SuspendLayout()
        CType(picSignature, ComponentModel.ISupportInitialize).BeginInit()
        SuperTabControlPanel8.SuspendLayout()
        tlpEmailSettings.SuspendLayout()
        CType(nudPortNumber, ComponentModel.ISupportInitialize).BeginInit()
        SuperTabControlPanel12.SuspendLayout()
        tlpMiscSettings.SuspendLayout()
        SuperTabControlPanel17.SuspendLayout()
        TableLayoutPanel2.SuspendLayout()
        grpEnvTempImportSettings.SuspendLayout()
        TableLayoutPanel3.SuspendLayout()
        SuperTabControlPanel10.SuspendLayout()
        tlpOptSettings.SuspendLayout()
        CType(nudNumIterations, ComponentModel.ISupportInitialize).BeginInit()
        SuperTabControlPanel11.SuspendLayout()
        tlpRO_Templates.SuspendLayout()
        SuperTabControlPanel9.SuspendLayout()
        tlpRecipes.SuspendLayout()
        grpPredDMI_Equation.SuspendLayout()
        tlpPredDMI_Equation.SuspendLayout()
        grpRationAmountColumns.SuspendLayout()
        tlpRationAmountColumns.SuspendLayout()
        grpRationShots.SuspendLayout()
        tlp_RationShots.SuspendLayout()
        CType(nudRecipes_Max_Feed_Length, ComponentModel.ISupportInitialize).BeginInit()
        SuperTabControlPanel5.SuspendLayout()
        tlpFeedPasswords.SuspendLayout()
        SuperTabControlPanel7.SuspendLayout()
        tlpFeedsSettings.SuspendLayout()
        SuperTabControlPanel6.SuspendLayout()
        SuperTabControlPanel16.SuspendLayout()
        SuspendLayout()
        ' 
        ' OpenFileDialog
        ' 
        OpenFileDialog.FileName = "OpenFileDialog1"
        ' 
        ' stcSettings
        ' 
        stcSettings.BackColor = Color.Transparent
        stcSettings.ControlBox.CloseBox.Name = ""
        ' 
        ' 
        ' 
        stcSettings.ControlBox.MenuBox.Name = ""
        stcSettings.ControlBox.Name = ""
        stcSettings.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {stcSettings.ControlBox.MenuBox, stcSettings.ControlBox.CloseBox})
        stcSettings.Controls.Add(SuperTabControlPanel2)
        stcSettings.Controls.Add(SuperTabControlPanel9)
        stcSettings.Controls.Add(SuperTabControlPanel8)
        stcSettings.Controls.Add(SuperTabControlPanel13)
        stcSettings.Controls.Add(SuperTabControlPanel3)
        stcSettings.Controls.Add(SuperTabControlPanel4)
        stcSettings.Controls.Add(SuperTabControlPanel15)
        stcSettings.Controls.Add(SuperTabControlPanel1)
        stcSettings.Controls.Add(SuperTabControlPanel18)
        stcSettings.Controls.Add(SuperTabControlPanel14)
        stcSettings.Controls.Add(SuperTabControlPanel12)
        stcSettings.Controls.Add(SuperTabControlPanel17)
        stcSettings.Controls.Add(SuperTabControlPanel10)
        stcSettings.Controls.Add(SuperTabControlPanel11)
        stcSettings.Controls.Add(SuperTabControlPanel5)
        stcSettings.Controls.Add(SuperTabControlPanel7)
        stcSettings.Dock = DockStyle.Fill
        stcSettings.Location = New Point(0, 0)
        stcSettings.Margin = New Padding(2, 3, 2, 3)
        stcSettings.Name = "stcSettings"
        stcSettings.ReorderTabsEnabled = True
        stcSettings.SelectedTabFont = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        stcSettings.SelectedTabIndex = 4
        stcSettings.Size = New Size(922, 523)
        stcSettings.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        stcSettings.TabFont = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        stcSettings.TabIndex = 0
        stcSettings.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {stiUserInfo, stiProgramSettings, stiCompanySettings, stiFontsAndColors, stiReportSettings, stiFeedsSettings, stiFeedPasswords, stiRecipesSettings, stiRO_Templates, stiOptimizerSettings, stiMiscSettings, stiEmailSettings, stiSignature, stiReconciling, stiAdvancedSettings, stiCalculationSettings})
        stcSettings.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        stcSettings.TabVerticalSpacing = 10
        stcSettings.Text = "Settings & Preferences"
        ' 
        ' SuperTabControlPanel2
        ' 
        SuperTabControlPanel2.Controls.Add(tlpProgramSettings)
        SuperTabControlPanel2.Dock = DockStyle.Fill
        SuperTabControlPanel2.Location = New Point(142, 0)
        SuperTabControlPanel2.Margin = New Padding(2, 3, 2, 3)
        SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        SuperTabControlPanel2.Size = New Size(780, 523)
        SuperTabControlPanel2.TabIndex = 0
        SuperTabControlPanel2.TabItem = stiProgramSettings
        ' 
        ' tlpProgramSettings
        ' 
        tlpProgramSettings.BackColor = Color.WhiteSmoke
        tlpProgramSettings.ColumnCount = 16
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.25F))
        tlpProgramSettings.Controls.Add(chkShowCurrencySymbolInCell, 5, 6)
        tlpProgramSettings.Controls.Add(txtMinorCurrencyUnits, 8, 4)
        tlpProgramSettings.Controls.Add(lblMinorCurrency, 3, 4)
        tlpProgramSettings.Controls.Add(lblJALNENEXFolderLocation, 0, 11)
        tlpProgramSettings.Controls.Add(lblUnits, 6, 1)
        tlpProgramSettings.Controls.Add(lblCurrency, 3, 3)
        tlpProgramSettings.Controls.Add(txtCurrencyUnits, 8, 3)
        tlpProgramSettings.Controls.Add(lblMinerals, 12, 3)
        tlpProgramSettings.Controls.Add(lblComposites, 12, 4)
        tlpProgramSettings.Controls.Add(cboCompDecFormat, 13, 4)
        tlpProgramSettings.Controls.Add(cboMinDecFormat, 13, 3)
        tlpProgramSettings.Controls.Add(lblJALNENEXFolder, 0, 12)
        tlpProgramSettings.Controls.Add(btn_Set_JALNENEX_Pro_Folder, 0, 15)
        tlpProgramSettings.Controls.Add(btn_Backup_JALNENEX_Pro_Folder, 8, 15)
        tlpProgramSettings.Controls.Add(lblDefaultOpeningScreen, 1, 8)
        tlpProgramSettings.Controls.Add(lblAnnouncements_Check_Rate, 1, 10)
        tlpProgramSettings.Controls.Add(cboAnnouncements_Check_Rate, 8, 10)
        tlpProgramSettings.Controls.Add(btnView_Latest_Announcements, 12, 10)
        tlpProgramSettings.Controls.Add(lblMetric, 6, 0)
        tlpProgramSettings.Controls.Add(cboUnits, 7, 0)
        tlpProgramSettings.Controls.Add(lblFeedDecimalFormats, 0, 2)
        tlpProgramSettings.Controls.Add(lblEnergy, 8, 0)
        tlpProgramSettings.Controls.Add(cboEnergyUnits, 9, 0)
        tlpProgramSettings.Controls.Add(lblForages, 10, 0)
        tlpProgramSettings.Controls.Add(cboForageDecFormat, 11, 0)
        tlpProgramSettings.Controls.Add(lblConcentrates, 12, 0)
        tlpProgramSettings.Controls.Add(cboConcDecFormat, 13, 0)
        tlpProgramSettings.Controls.Add(cboDefaultOpeningScreen, 8, 8)
        tlpProgramSettings.Dock = DockStyle.Fill
        tlpProgramSettings.Location = New Point(0, 0)
        tlpProgramSettings.Margin = New Padding(2, 3, 2, 3)
        tlpProgramSettings.Name = "tlpProgramSettings"
        tlpProgramSettings.RowCount = 24
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 10F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Percent, 20.83334F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 28F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 10F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Percent, 20.83334F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Percent, 16.66667F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Percent, 20.83334F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Absolute, 26F))
        tlpProgramSettings.RowStyles.Add(New RowStyle(SizeType.Percent, 20.83334F))
        tlpProgramSettings.Size = New Size(780, 523)
        tlpProgramSettings.TabIndex = 0
        ' 
        ' txtMinorCurrencyUnits
        ' 
        tlpProgramSettings.SetColumnSpan(txtMinorCurrencyUnits, 2)
        txtMinorCurrencyUnits.Dock = DockStyle.Fill
        txtMinorCurrencyUnits.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtMinorCurrencyUnits.Location = New Point(386, 90)
        txtMinorCurrencyUnits.Margin = New Padding(2)
        txtMinorCurrencyUnits.Name = "txtMinorCurrencyUnits"
        txtMinorCurrencyUnits.Size = New Size(92, 23)
        txtMinorCurrencyUnits.TabIndex = 70
        txtMinorCurrencyUnits.Text = "¢"
        txtMinorCurrencyUnits.TextAlign = HorizontalAlignment.Center
        ' 
        ' lblMinorCurrency
        ' 
        lblMinorCurrency.AutoSize = True
        tlpProgramSettings.SetColumnSpan(lblMinorCurrency, 5)
        lblMinorCurrency.Dock = DockStyle.Fill
        lblMinorCurrency.Location = New Point(146, 90)
        lblMinorCurrency.Margin = New Padding(2)
        lblMinorCurrency.Name = "lblMinorCurrency"
        lblMinorCurrency.Size = New Size(236, 22)
        lblMinorCurrency.TabIndex = 69
        lblMinorCurrency.Text = "Minor Currency Unit"
        lblMinorCurrency.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblJALNENEXFolderLocation
        ' 
        lblJALNENEXFolderLocation.AutoSize = True
        tlpProgramSettings.SetColumnSpan(lblJALNENEXFolderLocation, 16)
        lblJALNENEXFolderLocation.Dock = DockStyle.Fill
        lblJALNENEXFolderLocation.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Underline, GraphicsUnit.Point, CByte(0))
        lblJALNENEXFolderLocation.Location = New Point(2, 234)
        lblJALNENEXFolderLocation.Margin = New Padding(2)
        lblJALNENEXFolderLocation.Name = "lblJALNENEXFolderLocation"
        lblJALNENEXFolderLocation.Size = New Size(776, 22)
        lblJALNENEXFolderLocation.TabIndex = 57
        lblJALNENEXFolderLocation.Text = "JALNENEX.Cattle.Pro Folder Location"
        lblJALNENEXFolderLocation.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblUnits
        ' 
        tlpProgramSettings.SetColumnSpan(lblUnits, 4)
        lblUnits.Dock = DockStyle.Fill
        lblUnits.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Underline, GraphicsUnit.Point, CByte(0))
        lblUnits.Location = New Point(290, 28)
        lblUnits.Margin = New Padding(2)
        lblUnits.Name = "lblUnits"
        lblUnits.Size = New Size(188, 22)
        lblUnits.TabIndex = 33
        lblUnits.Text = "Units"
        lblUnits.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblCurrency
        ' 
        lblCurrency.AutoSize = True
        tlpProgramSettings.SetColumnSpan(lblCurrency, 5)
        lblCurrency.Dock = DockStyle.Fill
        lblCurrency.Location = New Point(146, 64)
        lblCurrency.Margin = New Padding(2)
        lblCurrency.Name = "lblCurrency"
        lblCurrency.Size = New Size(236, 22)
        lblCurrency.TabIndex = 35
        lblCurrency.Text = "Currency Unit"
        lblCurrency.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' txtCurrencyUnits
        ' 
        tlpProgramSettings.SetColumnSpan(txtCurrencyUnits, 2)
        txtCurrencyUnits.Dock = DockStyle.Fill
        txtCurrencyUnits.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtCurrencyUnits.Location = New Point(386, 64)
        txtCurrencyUnits.Margin = New Padding(2)
        txtCurrencyUnits.Name = "txtCurrencyUnits"
        txtCurrencyUnits.Size = New Size(92, 23)
        txtCurrencyUnits.TabIndex = 38
        txtCurrencyUnits.Text = "$"
        txtCurrencyUnits.TextAlign = HorizontalAlignment.Center
        ' 
        ' lblMinerals
        ' 
        lblMinerals.AutoSize = True
        lblMinerals.Dock = DockStyle.Fill
        lblMinerals.Font = New Font("Microsoft Sans Serif", 8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblMinerals.Location = New Point(580, 66)
        lblMinerals.Margin = New Padding(4)
        lblMinerals.Name = "lblMinerals"
        lblMinerals.Size = New Size(40, 18)
        lblMinerals.TabIndex = 52
        lblMinerals.Text = "Minerals"
        lblMinerals.TextAlign = ContentAlignment.MiddleRight
        lblMinerals.Visible = False
        ' 
        ' lblComposites
        ' 
        lblComposites.AutoSize = True
        lblComposites.Dock = DockStyle.Fill
        lblComposites.Font = New Font("Microsoft Sans Serif", 8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblComposites.Location = New Point(580, 92)
        lblComposites.Margin = New Padding(4)
        lblComposites.Name = "lblComposites"
        lblComposites.Size = New Size(40, 18)
        lblComposites.TabIndex = 53
        lblComposites.Text = "Composites"
        lblComposites.TextAlign = ContentAlignment.MiddleRight
        lblComposites.Visible = False
        ' 
        ' cboCompDecFormat
        ' 
        cboCompDecFormat.Dock = DockStyle.Fill
        cboCompDecFormat.DropDownStyle = ComboBoxStyle.DropDownList
        cboCompDecFormat.Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboCompDecFormat.FormattingEnabled = True
        cboCompDecFormat.Location = New Point(628, 92)
        cboCompDecFormat.Margin = New Padding(4)
        cboCompDecFormat.Name = "cboCompDecFormat"
        cboCompDecFormat.Size = New Size(40, 21)
        cboCompDecFormat.TabIndex = 56
        cboCompDecFormat.Visible = False
        ' 
        ' cboMinDecFormat
        ' 
        cboMinDecFormat.Dock = DockStyle.Fill
        cboMinDecFormat.DropDownStyle = ComboBoxStyle.DropDownList
        cboMinDecFormat.Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboMinDecFormat.FormattingEnabled = True
        cboMinDecFormat.Location = New Point(628, 66)
        cboMinDecFormat.Margin = New Padding(4)
        cboMinDecFormat.Name = "cboMinDecFormat"
        cboMinDecFormat.Size = New Size(40, 21)
        cboMinDecFormat.TabIndex = 55
        cboMinDecFormat.Visible = False
        ' 
        ' lblJALNENEXFolder
        ' 
        lblJALNENEXFolder.BorderStyle = BorderStyle.Fixed3D
        tlpProgramSettings.SetColumnSpan(lblJALNENEXFolder, 16)
        lblJALNENEXFolder.Dock = DockStyle.Fill
        lblJALNENEXFolder.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblJALNENEXFolder.Location = New Point(7, 266)
        lblJALNENEXFolder.Margin = New Padding(7, 8, 7, 8)
        lblJALNENEXFolder.Name = "lblJALNENEXFolder"
        lblJALNENEXFolder.Padding = New Padding(4, 4, 0, 0)
        tlpProgramSettings.SetRowSpan(lblJALNENEXFolder, 2)
        lblJALNENEXFolder.Size = New Size(766, 36)
        lblJALNENEXFolder.TabIndex = 58
        lblJALNENEXFolder.Text = "JALNENEX Folder Location"
        ' 
        ' btn_Set_JALNENEX_Pro_Folder
        ' 
        tlpProgramSettings.SetColumnSpan(btn_Set_JALNENEX_Pro_Folder, 8)
        btn_Set_JALNENEX_Pro_Folder.Dock = DockStyle.Fill
        btn_Set_JALNENEX_Pro_Folder.Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn_Set_JALNENEX_Pro_Folder.Location = New Point(2, 320)
        btn_Set_JALNENEX_Pro_Folder.Margin = New Padding(2)
        btn_Set_JALNENEX_Pro_Folder.Name = "btn_Set_JALNENEX_Pro_Folder"
        btn_Set_JALNENEX_Pro_Folder.Padding = New Padding(2, 1, 2, 1)
        btn_Set_JALNENEX_Pro_Folder.Size = New Size(380, 22)
        btn_Set_JALNENEX_Pro_Folder.TabIndex = 59
        btn_Set_JALNENEX_Pro_Folder.Text = "Set  Location"
        btn_Set_JALNENEX_Pro_Folder.UseVisualStyleBackColor = True
        ' 
        ' btn_Backup_JALNENEX_Pro_Folder
        ' 
        tlpProgramSettings.SetColumnSpan(btn_Backup_JALNENEX_Pro_Folder, 8)
        btn_Backup_JALNENEX_Pro_Folder.Dock = DockStyle.Fill
        btn_Backup_JALNENEX_Pro_Folder.Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btn_Backup_JALNENEX_Pro_Folder.Location = New Point(386, 320)
        btn_Backup_JALNENEX_Pro_Folder.Margin = New Padding(2)
        btn_Backup_JALNENEX_Pro_Folder.Name = "btn_Backup_JALNENEX_Pro_Folder"
        btn_Backup_JALNENEX_Pro_Folder.Padding = New Padding(2, 1, 2, 1)
        btn_Backup_JALNENEX_Pro_Folder.Size = New Size(392, 22)
        btn_Backup_JALNENEX_Pro_Folder.TabIndex = 60
        btn_Backup_JALNENEX_Pro_Folder.Text = "Backup Folder"
        btn_Backup_JALNENEX_Pro_Folder.UseVisualStyleBackColor = True
        ' 
        ' lblDefaultOpeningScreen
        ' 
        lblDefaultOpeningScreen.AutoSize = True
        tlpProgramSettings.SetColumnSpan(lblDefaultOpeningScreen, 7)
        lblDefaultOpeningScreen.Dock = DockStyle.Fill
        lblDefaultOpeningScreen.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblDefaultOpeningScreen.Location = New Point(50, 164)
        lblDefaultOpeningScreen.Margin = New Padding(2)
        lblDefaultOpeningScreen.Name = "lblDefaultOpeningScreen"
        lblDefaultOpeningScreen.Size = New Size(332, 30)
        lblDefaultOpeningScreen.TabIndex = 74
        lblDefaultOpeningScreen.Text = "Default Opening Screen"
        lblDefaultOpeningScreen.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblAnnouncements_Check_Rate
        ' 
        lblAnnouncements_Check_Rate.AutoSize = True
        tlpProgramSettings.SetColumnSpan(lblAnnouncements_Check_Rate, 7)
        lblAnnouncements_Check_Rate.Dock = DockStyle.Fill
        lblAnnouncements_Check_Rate.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblAnnouncements_Check_Rate.Location = New Point(50, 208)
        lblAnnouncements_Check_Rate.Margin = New Padding(2)
        lblAnnouncements_Check_Rate.Name = "lblAnnouncements_Check_Rate"
        lblAnnouncements_Check_Rate.Size = New Size(332, 22)
        lblAnnouncements_Check_Rate.TabIndex = 76
        lblAnnouncements_Check_Rate.Text = "JALNENEX Announcements Check Rate"
        lblAnnouncements_Check_Rate.TextAlign = ContentAlignment.MiddleRight
        lblAnnouncements_Check_Rate.Visible = False
        ' 
        ' cboAnnouncements_Check_Rate
        ' 
        tlpProgramSettings.SetColumnSpan(cboAnnouncements_Check_Rate, 4)
        cboAnnouncements_Check_Rate.Dock = DockStyle.Fill
        cboAnnouncements_Check_Rate.DropDownStyle = ComboBoxStyle.DropDownList
        cboAnnouncements_Check_Rate.FormattingEnabled = True
        cboAnnouncements_Check_Rate.Location = New Point(386, 208)
        cboAnnouncements_Check_Rate.Margin = New Padding(2)
        cboAnnouncements_Check_Rate.Name = "cboAnnouncements_Check_Rate"
        cboAnnouncements_Check_Rate.Size = New Size(188, 21)
        cboAnnouncements_Check_Rate.TabIndex = 77
        cboAnnouncements_Check_Rate.Visible = False
        ' 
        ' btnView_Latest_Announcements
        ' 
        tlpProgramSettings.SetColumnSpan(btnView_Latest_Announcements, 4)
        btnView_Latest_Announcements.Dock = DockStyle.Fill
        btnView_Latest_Announcements.Location = New Point(578, 208)
        btnView_Latest_Announcements.Margin = New Padding(2)
        btnView_Latest_Announcements.Name = "btnView_Latest_Announcements"
        btnView_Latest_Announcements.Size = New Size(200, 22)
        btnView_Latest_Announcements.TabIndex = 78
        btnView_Latest_Announcements.Text = "View Latest Announcement"
        btnView_Latest_Announcements.UseVisualStyleBackColor = True
        btnView_Latest_Announcements.Visible = False
        ' 
        ' lblMetric
        ' 
        lblMetric.Location = New Point(288, 4)
        lblMetric.Margin = New Padding(0, 4, 0, 4)
        lblMetric.Name = "lblMetric"
        lblMetric.Padding = New Padding(2)
        lblMetric.Size = New Size(33, 18)
        lblMetric.TabIndex = 34
        lblMetric.Text = "Metric/English"
        lblMetric.TextAlign = ContentAlignment.MiddleRight
        lblMetric.Visible = False
        ' 
        ' cboUnits
        ' 
        cboUnits.DropDownStyle = ComboBoxStyle.DropDownList
        cboUnits.Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboUnits.FormattingEnabled = True
        cboUnits.Location = New Point(337, 1)
        cboUnits.Margin = New Padding(1)
        cboUnits.Name = "cboUnits"
        cboUnits.Size = New Size(31, 21)
        cboUnits.TabIndex = 37
        cboUnits.Visible = False
        ' 
        ' lblFeedDecimalFormats
        ' 
        tlpProgramSettings.SetColumnSpan(lblFeedDecimalFormats, 8)
        lblFeedDecimalFormats.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Underline, GraphicsUnit.Point, CByte(0))
        lblFeedDecimalFormats.Location = New Point(1, 53)
        lblFeedDecimalFormats.Margin = New Padding(1)
        lblFeedDecimalFormats.Name = "lblFeedDecimalFormats"
        lblFeedDecimalFormats.Size = New Size(100, 2)
        lblFeedDecimalFormats.TabIndex = 48
        lblFeedDecimalFormats.Text = "Feed Decimal Formats"
        lblFeedDecimalFormats.TextAlign = ContentAlignment.MiddleCenter
        lblFeedDecimalFormats.Visible = False
        ' 
        ' lblEnergy
        ' 
        lblEnergy.Location = New Point(388, 4)
        lblEnergy.Margin = New Padding(4, 4, 0, 4)
        lblEnergy.Name = "lblEnergy"
        lblEnergy.Padding = New Padding(2)
        lblEnergy.Size = New Size(29, 18)
        lblEnergy.TabIndex = 36
        lblEnergy.Text = "Energy"
        lblEnergy.TextAlign = ContentAlignment.MiddleRight
        lblEnergy.Visible = False
        ' 
        ' cboEnergyUnits
        ' 
        cboEnergyUnits.DropDownStyle = ComboBoxStyle.DropDownList
        cboEnergyUnits.Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboEnergyUnits.FormattingEnabled = True
        cboEnergyUnits.Items.AddRange(New Object() {"Mcal", "MJ"})
        cboEnergyUnits.Location = New Point(433, 1)
        cboEnergyUnits.Margin = New Padding(1)
        cboEnergyUnits.Name = "cboEnergyUnits"
        cboEnergyUnits.Size = New Size(31, 21)
        cboEnergyUnits.TabIndex = 39
        cboEnergyUnits.Visible = False
        ' 
        ' lblForages
        ' 
        lblForages.Font = New Font("Microsoft Sans Serif", 8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblForages.Location = New Point(484, 4)
        lblForages.Margin = New Padding(4)
        lblForages.Name = "lblForages"
        lblForages.Padding = New Padding(2)
        lblForages.Size = New Size(25, 18)
        lblForages.TabIndex = 49
        lblForages.Text = "Forages"
        lblForages.TextAlign = ContentAlignment.MiddleRight
        lblForages.Visible = False
        ' 
        ' cboForageDecFormat
        ' 
        cboForageDecFormat.DropDownStyle = ComboBoxStyle.DropDownList
        cboForageDecFormat.Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboForageDecFormat.FormattingEnabled = True
        cboForageDecFormat.Location = New Point(529, 1)
        cboForageDecFormat.Margin = New Padding(1)
        cboForageDecFormat.Name = "cboForageDecFormat"
        cboForageDecFormat.Size = New Size(31, 21)
        cboForageDecFormat.TabIndex = 50
        cboForageDecFormat.Visible = False
        ' 
        ' lblConcentrates
        ' 
        lblConcentrates.Font = New Font("Microsoft Sans Serif", 8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblConcentrates.Location = New Point(580, 4)
        lblConcentrates.Margin = New Padding(4)
        lblConcentrates.Name = "lblConcentrates"
        lblConcentrates.Padding = New Padding(2)
        lblConcentrates.Size = New Size(25, 18)
        lblConcentrates.TabIndex = 51
        lblConcentrates.Text = "Concentrates"
        lblConcentrates.TextAlign = ContentAlignment.MiddleRight
        lblConcentrates.Visible = False
        ' 
        ' cboConcDecFormat
        ' 
        cboConcDecFormat.DropDownStyle = ComboBoxStyle.DropDownList
        cboConcDecFormat.Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        cboConcDecFormat.FormattingEnabled = True
        cboConcDecFormat.Location = New Point(625, 1)
        cboConcDecFormat.Margin = New Padding(1)
        cboConcDecFormat.Name = "cboConcDecFormat"
        cboConcDecFormat.Size = New Size(31, 21)
        cboConcDecFormat.TabIndex = 54
        cboConcDecFormat.Visible = False
        ' 
        ' cboDefaultOpeningScreen
        ' 
        tlpProgramSettings.SetColumnSpan(cboDefaultOpeningScreen, 7)
        cboDefaultOpeningScreen.Dock = DockStyle.Fill
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
