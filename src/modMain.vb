' Holds the program's shared state and its startup entry point: lists of feedlots, economics sets,
' environment templates, recipes and feeds, each with a current selection; folder paths;
' Min/Max/Default bounds for every input; shared Spread cell type objects; and references to the
' open forms. Sub Main runs the setup routines, shows the splash screen modally, then builds the
' maximized MDI main form and runs the message loop on it. Every field is Public at module level,
' so any form can read or replace it, and all of them are initialized before Main's body runs.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType




Partial Module modMain

	''' <summary>
	''' Feedlots, Economics, Env_Templates, Recipes and Feeds are declared without New, so each is
	''' Nothing until some code assigns a list; the Cur* fields beside them hold the item being
	''' worked on.
	''' </summary>
	Public Feedlots As List(Of clsFarm)
	Public CurFeedlot As clsFarm

	Public Economics As List(Of clsEconomics)
	Public CurEconomics As clsEconomics

	Public Env_Templates As List(Of clsMonthly_ENV_Template)
	Public CurEnv_Template As clsMonthly_ENV_Template

	Public CurCattleGroup As clsCattleGroup
	Public Recipes As List(Of clsRecipe)
	Public Feeds As List(Of clsFeed)
	Public CurFeed As clsFeed

	Public DefaultDate As Date = #9/9/0009#

	''' <summary>
	''' Built once from the folder that holds the running executable, with "\Resources" appended.
	''' </summary>
	Public Resources_Folder_Path As String = My.Application.Info.DirectoryPath & "\Resources"
	Public JALNENEXLogo As Image = My.Resources.JALNENEX_Logo

	Public ProgramNameShort As String = "GrowingCattle"
	Public MainFileExtension As String = ".jalnenex_gc"

	Public UserID As String
	Public CompanyID As String
	Public SecondaryCompanyID As String
	Public AccessCompanyID As String


	Public ProgramLogo As Image = Nothing
	Public SecondaryProgramLogo As Image = Nothing

	Public Signature As Image = Nothing

	Public ProgramNameMedium As String
	Public ProgramNameLong As String

	Public Farm As clsFarm

	''' <summary>
	''' All of these paths start as empty strings.
	''' </summary>
	Public Current_Farms_Folder_Path As String = ""
	Public Backup_Farms_Folder_Path As String = ""
	Public Feedbanks_Folder_Path As String = ""
	Public Feed_Analyses_Folder_Path As String = ""
	Public CPM_Files_Folder_Path As String = ""
	Public Misc_Folder_Path As String = ""
	Public Custom_Reports_Folder_Path As String = ""
	Public RO_Templates_Folder_Path As String = ""
	Public Composites_Export_Folder_Path As String = ""
	Public Temp_Farm_Files_Folder_Path As String = ""
	Public MonEnv_Templates_Folder_Path As String = ""
	Public Reconcile_Files_Folder_Path As String = ""
	Public Monthly_Templates_Folder_Path As String = ""
	Public Output_Files_Folder_Path As String = ""
	Public errLogPath As String = ""
	Public Settings_Files_Folder_Path As String = ""
	Public currentFarm As String = ""
	Public curFarmName As String = ""
	Public curScreen As String = ""

	Public SettingsDBsPwd As String = "<SETTINGS_PASSWORD>"
	Public Feedbanks_PWD As String = "<FEEDBANKS_PASSWORD>"
	Public FarmFilePwd As String = "<SETTINGS_PASSWORD>"

#Region "Min Max Def Variables"
	''' <summary>
	''' Each input below has a Min, Max and Def (or Default) value, and the Def value normally lies
	''' inside its range, e.g. NumPeriods runs from 1 to 50 and defaults to 10.
	''' </summary>
	Public GeneralDateMin As Date = #1/1/2000#
	''' <summary>
	''' Evaluated once when the module initializes, so the upper bound is five years after program
	''' start and does not move while the program stays open.
	''' </summary>
	Public GeneralDateMax As Date = DateAdd(DateInterval.Year, 5, Now)
	''' <summary>
	''' Also fixed at module initialization, so it keeps the start-up time rather than the time of
	''' use.
	''' </summary>
	Public GeneralDateDefault As Date = Now()
	''' <summary>
	''' These bounds are Single, which keeps about seven significant digits, so 999999999 is held as
	''' 1,000,000,000 and cents are not kept at that size.
	''' </summary>
	Public GeneralCurrencyMin As Single = -999999999
	Public GeneralCurrencyMax As Single = 999999999
	Public GeneralCurrencyDef As Single = 0
	Public GeneralCurrency0Min As Single = -999999999
	Public GeneralCurrency0Max As Single = 999999999
	Public GeneralCurrency0Def As Single = 0
	' Farm
	Public NumPeriodsMin As Long = 1
	Public NumPeriodsMax As Long = 50
	Public NumPeriodsDef As Long = 10
	''' <summary>
	''' Unlike the lists above, this one is created here and so starts empty rather than Nothing.
	''' </summary>
	Public CattleGroups As New List(Of clsCattleGroup)
	' Economics
	Public NumAnimalsPurchasedMin As Long = 1
	Public NumAnimalsPurchasedMax As Long = 100000
	Public NumAnimalsPurchasedDef As Long = 100
	Public PurchasePriceMin As Single = 10
	Public PurchasePriceMax As Single = 2000
	Public PurchasePriceDef As Single = 500
	Public YardageFeeMin As Single = 0
	Public YardageFeeMax As Single = 10
	Public YardageFeeDef As Single = 0.5
	Public InterestOnAnimalsMin As Single = 0
	Public InterestOnAnimalsMax As Single = 15
	Public InterestOnAnimalsDef As Single = 3.5
	Public InterestOnFeedMin As Single = 0
	Public InterestOnFeedMax As Single = 15
	Public InterestOnFeedDef As Single = 3.5
	Public TruckingInFeeMin As Single = 0
	Public TruckingInFeeMax As Single = 100
	Public TruckingInFeeDef As Single = 10
	Public ProcessingInFeeMin As Single = 0
	Public ProcessingInFeeMax As Single = 50
	Public ProcessingInFeeDef As Single = 5
	Public NumImplantsMin As Integer = 0
	Public NumImplantsMax As Integer = 10
	Public NumImplantsDef As Integer = 3
	Public ImplantCostMin As Single = 0
	Public ImplantCostMax As Single = 25
	Public ImplantCostDef As Single = 7.5
	Public SalePercentChoiceMin As Single = 0
	Public SalePercentChoiceMax As Single = 100
	Public SalePercentChoiceDef As Single = 60
	Public SaleSelectPriceMin As Single = 0
	Public SaleSelectPriceMax As Single = 1000
	Public SaleSelectPriceDef As Single = 250
	Public SaleChoicePriceMin As Single = 0
	Public SaleChoicePriceMax As Single = 1000
	Public SaleChoicePriceDef As Single = 300
	Public TruckingOutFeeMin As Single = 0
	Public TruckingOutFeeMax As Single = 100
	Public TruckingOutFeeDef As Single = 10
	Public SalesFeeMin As Single = 0
	Public SalesFeeMax As Single = 50
	Public SalesFeeDef As Single = 7.5
	' Cattle Group
	Public PurchaseInWeightMin As Single = 20
	Public PurchaseInWeightMax As Single = 800
	Public PurchaseInWeightDef As Single = 225
	Public PurchaseInBCS9Min As Single = 1
	Public PurchaseInBCS9Max As Single = 9
	Public PurchaseInBCS9Def As Single = 5
	Public PurchaseInShrinkMin As Single = 0
	Public PurchaseInShrinkMax As Single = 20
	Public PurchaseInShrinkDef As Single = 2
	Public SaleOutWeightMin As Single = 20
	Public SaleOutWeightMax As Single = 800
	Public SaleOutWeightDef As Single = 590
	Public SaleOutBCS9Min As Single = 1
	Public SaleOutBCS9Max As Single = 9
	Public SaleOutBCS9Def As Single = 7
	Public SaleOutShrinkMin As Single = 0
	Public SaleOutShrinkMax As Single = 20
	Public SaleOutShrinkDef As Single = 2
	Public PurchaseInAgeDaysMin As Integer = 0
	Public PurchaseInAgeDaysMax As Integer = 1500
	Public PurchaseInAgeDaysDef As Integer = 300
	' Cattle Group Period
	Public NumAnimalsSoldMin As Long = 1
	Public NumAnimalsSoldMax As Long = 100000
	Public NumAnimalsSoldDef As Long = 95
	Public NumAnimalsDiedMin As Long = 0
	Public NumAnimalsDiedMax As Long = 100000
	Public NumAnimalsDiedDef As Long = 5
	Public NumAnimalsRefedMin As Long = 0
	Public NumAnimalsRefedMax As Long = 100000
	Public NumAnimalsRefedDef As Long = 0
	Public PeriodDaysMin As Single = 1
	Public PeriodDaysMax As Single = 365
	Public PeriodDaysDef As Single = 2
	Public PeriodInWeightMin As Single = 20
	Public PeriodInWeightMax As Single = 800
	Public PeriodInWeightDef As Single = 225
	''' <summary>
	''' The range is symmetric around zero, so a negative value such as -1.2 is accepted here.
	''' </summary>
	Public PeriodInputtedADGMin As Single = -5
	Public PeriodInputtedADGMax As Single = 5
	Public PeriodInputtedADGDef As Single = 1.5
	Public PeriodDeathLossPercMin As Single = 0
	Public PeriodDeathLossPercMax As Single = 100
	Public PeriodDeathLossPercDef As Single = 2
	Public PeriodInputtedDMIMin As Single = 0
	Public PeriodInputtedDMIMax As Single = 40
	Public PeriodInputtedDMIDef As Single = 12.5
	Public PeriodStartNumAnimalsMin As Long = 1
	Public PeriodStartNumAnimalsMax As Long = 100000
	Public PeriodStartNumAnimalsDef As Long = 100
	Public PeriodBCS9Min As Single = 1
	Public PeriodBCS9Max As Single = 9
	Public PeriodBCS9Def As Single = 5
	''' <summary>
	''' The manual adjustments allow from -50 to +50 and default to 0.
	''' </summary>
	Public PeriodManualDMIAdjMin As Single = -50
	Public PeriodManualDMIAdjMax As Single = 50
	Public PeriodManualDMIAdjDef As Single = 0
	Public PeriodManualEnvAdjMin As Single = -50
	Public PeriodManualEnvAdjMax As Single = 50
	Public PeriodManualEnvAdjDef As Single = 0
	Public PeriodTemperatureMin As Single = -50
	Public PeriodTemperatureMax As Single = 50
	Public PeriodTemperatureDef As Single = 25
	Public PeriodWindSpeedMin As Single = 0
	Public PeriodWindSpeedMax As Single = 50
	Public PeriodWindSpeedDef As Single = 5
	Public PeriodMudDepthMin As Single = 0
	Public PeriodMudDepthMax As Single = 50
	Public PeriodMudDepthDef As Single = 5
	Public PeriodHairDepthMin As Single = 0
	Public PeriodHairDepthMax As Single = 20
	Public PeriodHairDepthDef As Single = 1
	' Recipe
	Public RecipePerDMMin As Single = 0
	Public RecipePerDMMax As Single = 100
	Public RecipePerDMDefault As Single = 0
	' Feed
	Public FeedPriceMin As Single = 0
	Public FeedPriceMax As Single = 999999999
	Public FeedPriceDefault As Single = 0
	''' <summary>
	''' The smallest value is a tiny positive number rather than zero, so a feed can never be
	''' entered with zero as its lower limit.
	''' </summary>
	Public FeedDMMin As Single = 0.0000001
	Public FeedDMMax As Single = 100
	Public FeedDMDefault As Single = 0
	Public FeedCPMin As Single = 0
	Public FeedCPMax As Single = 500
	Public FeedCPDefault As Single = 0
	Public FeedValAsPerDMMin As Single = 0
	Public FeedValAsPerDMMax As Single = 100
	Public FeedValAsPerDMDefault As Single = 0
	Public FeedValAsPerMin As Single = 0
	Public FeedValAsPerMax As Single = 100
	Public FeedValAsPerDefault As Single = 0
	Public FeedTDNMin As Single = 0
	Public FeedTDNMax As Single = 250
	Public FeedTDNDefault As Single = 0
	Public FeedNEMin As Single = -3
	Public FeedNEMax As Single = 9
	Public FeedNEDefault As Single = 0
	Public FeedDensityMin As Single = 0
	Public FeedDensityMax As Single = 1000
	Public FeedDensityDefault As Single = 0
	Public Feed0to1CTMin As Single = 0
	Public Feed0to1CTMax As Single = 1
	Public Feed0to1CTDefault As Single = 0
	''' <summary>
	''' A narrow range around 1; e.g. 0.95 is accepted, 0.9 is below the minimum.
	''' </summary>
	Public FeedPAFCTMin As Single = 0.939
	Public FeedPAFCTMax As Single = 1.041
	Public FeedPAFCTDefault As Single = 1
#End Region

	Public GeneralTextCT As New TextCellType 'Used for all string typed cells. If this is not set, spread substitutes it's default
	Public WrapTextCT As New TextCellType
	''' <summary>
	''' Declared with "=" and no "As" clause, so the field's declared type is Object, and callers
	''' use late binding unless they cast it to GeneralCellType.
	''' </summary>
	Public GeneralCellAsDateCT = New GeneralCellType
	''' <summary>
	''' One shared object per cell type; every cell that is given one of these objects shares it, so
	''' a change to its properties reaches all of those cells.
	''' </summary>
	Public GeneralDateCT As New DateTimeCellType
	Public GeneralDateTimeCT As New DateTimeCellType
	Public CurrencyNoSymbol2CT As New CurrencyCellType
	Public CurrencyNoSymbol0CT As New CurrencyCellType
	Public CurrencyWithSymbol2CT As New CurrencyCellType
	Public CurrencyWithSymbol0CT As New CurrencyCellType
	Public GeneralDecimal0CT As New NumberCellType
	Public GeneralDecimal1CT As New NumberCellType
	Public GeneralDecimal2CT As New NumberCellType
	Public GeneralDecimal3CT As New NumberCellType
	Public GeneralDecimal4CT As New NumberCellType
	Public GeneralDecimal5CT As New NumberCellType
	Public GeneralDecimal6CT As New NumberCellType
	Public GeneralCheckBoxCT As New CheckBoxCellType

	''' <summary>
	''' Each of these cell types matches by name a Min/Max/Def group above.
	''' </summary>
	Public NumPeriodsCT As New NumberCellType
	Public NumAnimalsPurchasedCT As New NumberCellType
	Public PurchasePriceCT As New CurrencyCellType
	Public YardageFeeCT As New CurrencyCellType
	Public InterestOnAnimalsCT As New NumberCellType
	Public InterestOnFeedCT As New NumberCellType
	Public TruckingInFeeCT As New CurrencyCellType
	Public ProcessingInFeeCT As New CurrencyCellType
	Public NumImplantsCT As New NumberCellType
	Public ImplantCostCT As New CurrencyCellType
	Public SalePercentChoiceCT As New NumberCellType
	Public SaleSelectPriceCT As New CurrencyCellType
	Public SaleChoicePriceCT As New CurrencyCellType
	Public TruckingOutFeeCT As New CurrencyCellType
	Public SalesFeeCT As New CurrencyCellType

	Public PurchaseInWeightCT As New NumberCellType
	Public PurchaseInBCS9CT As New NumberCellType
	Public PurchaseInShrinkCT As New NumberCellType
	Public SaleOutWeightCT As New NumberCellType
	Public SaleOutBCS9CT As New NumberCellType
	Public SaleOutShrinkCT As New NumberCellType
	Public comboSexCT As New ComboBoxCellType
	Public comboFrameSizeCT As New ComboBoxCellType
	Public comboBreedTypeCT As New ComboBoxCellType
	Public PurchaseInAgeDaysCT As New NumberCellType

	Public NumAnimalsSoldCT As New NumberCellType
	Public NumAnimalsDiedCT As New NumberCellType
	Public NumAnimalsRefedCT As New NumberCellType
	Public PeriodDaysCT As New NumberCellType
	Public PeriodInWeightCT As New NumberCellType
	Public PeriodInputtedADGCT As New NumberCellType
	Public PeriodDeathLossPercCT As New NumberCellType
	Public PeriodInputtedDMICT As New NumberCellType
	Public PeriodStartNumAnimalsCT As New NumberCellType
	Public PeriodBCS9CT As New NumberCellType
	Public PeriodManualDMIAdjCT As New NumberCellType
	Public PeriodManualEnvAdjCT As New NumberCellType
	Public PeriodTemperatureCT As New NumberCellType
	Public PeriodWindSpeedCT As New NumberCellType
	Public PeriodMudDepthCT As New NumberCellType
	Public comboCoatCondCT As New ComboBoxCellType
	Public PeriodHairDepthCT As New NumberCellType

	Public comboRecipesCT As New ComboBoxCellType
	Public comboFeedlotTypesCT As New ComboBoxCellType
	Public RecipePerDMCT As New NumberCellType

	Public comboFeedTypeCT As New ComboBoxCellType
	Public FeedPriceCT As New CurrencyCellType
	Public FeedDMCT As New NumberCellType
	Public FeedCPCT As New NumberCellType
	Public FeedValAsPerDMCT As New NumberCellType
	Public FeedValAsPerCT As New NumberCellType
	Public FeedTDNCT As New NumberCellType
	Public FeedNECT As New NumberCellType
	Public FeedDensityCT As New NumberCellType
	Public Feed0to1CT As New NumberCellType
	Public FeedPAFCT As New NumberCellType

	Public FormMain As frmMain
	Public FormFeedlot As frmFarm
	Public FormEconomics As frmEconomics
	''' <summary>
	''' FormSimulation and FormRecipesByGroup are both typed frmRecipesbyGroup.
	''' </summary>
	Public FormSimulation As frmRecipesbyGroup
	Public FormCattleGroups As frmCattleGroupsMultiTabSpread
	Public FormRecipe As frmRecipes
	Public FormRecipesByGroup As frmRecipesbyGroup
	Public FormSplash As frmSplashScreen
	Public FormAbout As frmAbout
	''' <summary>
	''' Splash and FormSplash are both typed frmSplashScreen; Main assigns only Splash.
	''' </summary>
	Public Splash As frmSplashScreen
	Public FormMonthlyEnv As frmMonthlyEnvironmentalTemplateDesigner
	Public FormDaySteps As frmDaySteps
	Public FormEditFeed As frmEditFeed
	Public FormFeeds As frmFeeds
	Public FormSettings As frmSettingsAndPrefs
	Public FormImportFeeds As frmImportFeeds
	Public FormFeedPricing As frmFeedPricing
	Public FormRecipesImport As frmRecipesImport

	Public ModelChanging As Boolean = False

	Public RowHeaderIndentStr As String = ""
	''' <summary>
	''' Read from My.Settings once at module initialization; a later change to the setting does not
	''' reach these fields unless they are reassigned.
	''' </summary>
	Public CurrencySymbol As String = My.Settings.CurrencyUnits
	''' <summary>
	''' Wraps the same setting in parentheses, e.g. a setting of "$" gives "($)".
	''' </summary>
	Public CurrencyUnits As String = "(" & My.Settings.CurrencyUnits & ")"
	Public ShowCurrencySymbolInCell As Boolean = My.Settings.ShowCurrencyUnitsInCell
	Public FeedPasswords As List(Of String)
	Public VerboseLogging As Boolean = True

    ''' <summary>
    ''' Entry point; the setup calls run in this fixed order before any form is shown.
    ''' </summary>
    Sub Main()
		Call SetProgramNames()
		Call Main_Pro()
		Call SetMinMaxDefValues()
		Call SetupCellTypes()
		Call Set_Program_Logos()

		' Forces the saved indent setting to 0 on every start, so SetRowHeaderIndentStr is always
		' passed 0 here, whatever value was stored before.
		My.Settings.RowHeaderLabelIndent = 0
        RowHeaderIndentStr = SetRowHeaderIndentStr(My.Settings.RowHeaderLabelIndent)

		' ShowDialog blocks until the splash form closes, so the user ID lookup and the main form
		' wait for it.
		Splash = New frmSplashScreen
		Splash.ShowDialog()
		Dim loggedInUser As String = GetUserID()


		Try
			' The main form is an MDI container, so the other forms can open inside it; it starts
			' centered and then maximized.
			FormMain = New frmMain With {
				.IsMdiContainer = True,
				.StartPosition = FormStartPosition.CenterScreen,
				.WindowState = FormWindowState.Maximized
			}


		Catch ex As Exception When Log_Message(ex)

		Catch ex As Exception
			MsgBox(ErrMsg(ex, "Error Creating Main Form"), MsgBoxStyle.Critical, RM.GetString("Error"))
			End
		End Try

		Try
			' Application.Run starts the message loop on FormMain and returns only when that form
			' closes; when it returns, Main ends and so does the program.
			Call Application.Run(FormMain)

		Catch ex As Exception When Log_Message(ex)

		Catch ex As Exception
			MsgBox(ErrMsg(ex, "Error Running Main Form"), MsgBoxStyle.Critical, RM.GetString("Error"))
		End Try

	End Sub

End Module
