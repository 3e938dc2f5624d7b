Partial Public Class _JALNENEX_FeedlotDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCurrencies = CType(MyBase.Tables("Currencies"),CurrenciesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCurrencies) Is Nothing) Then
                Me.tableCurrencies.InitVars
            End If
        End If
        Me.tableDecimalFormats = CType(MyBase.Tables("DecimalFormats"),DecimalFormatsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDecimalFormats) Is Nothing) Then
                Me.tableDecimalFormats.InitVars
            End If
        End If
        Me.tableEconomics = CType(MyBase.Tables("Economics"),EconomicsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEconomics) Is Nothing) Then
                Me.tableEconomics.InitVars
            End If
        End If
        Me.tableEnvironment = CType(MyBase.Tables("Environment"),EnvironmentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEnvironment) Is Nothing) Then
                Me.tableEnvironment.InitVars
            End If
        End If
        Me.tableModels = CType(MyBase.Tables("Models"),ModelsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableModels) Is Nothing) Then
                Me.tableModels.InitVars
            End If
        End If
        Me.tableModes = CType(MyBase.Tables("Modes"),ModesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableModes) Is Nothing) Then
                Me.tableModes.InitVars
            End If
        End If
        Me.tableBreedTypes = CType(MyBase.Tables("BreedTypes"),BreedTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBreedTypes) Is Nothing) Then
                Me.tableBreedTypes.InitVars
            End If
        End If
        Me.tableFrameSizes = CType(MyBase.Tables("FrameSizes"),FrameSizesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFrameSizes) Is Nothing) Then
                Me.tableFrameSizes.InitVars
            End If
        End If
        Me.tableSexes = CType(MyBase.Tables("Sexes"),SexesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSexes) Is Nothing) Then
                Me.tableSexes.InitVars
            End If
        End If
        Me.tableSettings = CType(MyBase.Tables("Settings"),SettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSettings) Is Nothing) Then
                Me.tableSettings.InitVars
            End If
        End If
        Me.tableCattleGroups = CType(MyBase.Tables("CattleGroups"),CattleGroupsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCattleGroups) Is Nothing) Then
                Me.tableCattleGroups.InitVars
            End If
        End If
        Me.tableCoatCondition = CType(MyBase.Tables("CoatCondition"),CoatConditionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCoatCondition) Is Nothing) Then
                Me.tableCoatCondition.InitVars
            End If
        End If
        Me.tableFeedData = CType(MyBase.Tables("FeedData"),FeedDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFeedData) Is Nothing) Then
                Me.tableFeedData.InitVars
            End If
        End If
        Me.tableFeedlot = CType(MyBase.Tables("Feedlot"),FeedlotDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFeedlot) Is Nothing) Then
                Me.tableFeedlot.InitVars
            End If
        End If
        Me.tableFeedlotFeeds = CType(MyBase.Tables("FeedlotFeeds"),FeedlotFeedsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFeedlotFeeds) Is Nothing) Then
                Me.tableFeedlotFeeds.InitVars
            End If
        End If
        Me.tableFeedlotTypes = CType(MyBase.Tables("FeedlotTypes"),FeedlotTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFeedlotTypes) Is Nothing) Then
                Me.tableFeedlotTypes.InitVars
            End If
        End If
        Me.tableFeedTypes = CType(MyBase.Tables("FeedTypes"),FeedTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFeedTypes) Is Nothing) Then
                Me.tableFeedTypes.InitVars
            End If
        End If
        Me.tablePens = CType(MyBase.Tables("Pens"),PensDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePens) Is Nothing) Then
                Me.tablePens.InitVars
            End If
        End If
        Me.tablePeriods = CType(MyBase.Tables("Periods"),PeriodsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePeriods) Is Nothing) Then
                Me.tablePeriods.InitVars
            End If
        End If
        Me.tableRecipeFeeds = CType(MyBase.Tables("RecipeFeeds"),RecipeFeedsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecipeFeeds) Is Nothing) Then
                Me.tableRecipeFeeds.InitVars
            End If
        End If
        Me.tableRecipes = CType(MyBase.Tables("Recipes"),RecipesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecipes) Is Nothing) Then
                Me.tableRecipes.InitVars
            End If
        End If
        Me.tableRecipeFeedData = CType(MyBase.Tables("RecipeFeedData"),RecipeFeedDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecipeFeedData) Is Nothing) Then
                Me.tableRecipeFeedData.InitVars
            End If
        End If
        Me.tablePeriods1 = CType(MyBase.Tables("Periods1"),Periods1DataTable)
        If (initTable = true) Then
            If (Not (Me.tablePeriods1) Is Nothing) Then
                Me.tablePeriods1.InitVars
            End If
        End If
        Me.tableBreedTypeList = CType(MyBase.Tables("BreedTypeList"),BreedTypeListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBreedTypeList) Is Nothing) Then
                Me.tableBreedTypeList.InitVars
            End If
        End If
        Me.tableCoatConditionList = CType(MyBase.Tables("CoatConditionList"),CoatConditionListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCoatConditionList) Is Nothing) Then
                Me.tableCoatConditionList.InitVars
            End If
        End If
        Me.tableCurrencyIDList = CType(MyBase.Tables("CurrencyIDList"),CurrencyIDListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCurrencyIDList) Is Nothing) Then
                Me.tableCurrencyIDList.InitVars
            End If
        End If
        Me.tableCurrencyList = CType(MyBase.Tables("CurrencyList"),CurrencyListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCurrencyList) Is Nothing) Then
                Me.tableCurrencyList.InitVars
            End If
        End If
        Me.tableDecimalFormatList = CType(MyBase.Tables("DecimalFormatList"),DecimalFormatListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDecimalFormatList) Is Nothing) Then
                Me.tableDecimalFormatList.InitVars
            End If
        End If
        Me.tableEconomicsIDList = CType(MyBase.Tables("EconomicsIDList"),EconomicsIDListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEconomicsIDList) Is Nothing) Then
                Me.tableEconomicsIDList.InitVars
            End If
        End If
        Me.tableEnvironmentList = CType(MyBase.Tables("EnvironmentList"),EnvironmentListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEnvironmentList) Is Nothing) Then
                Me.tableEnvironmentList.InitVars
            End If
        End If
        Me.tableFeedIDList = CType(MyBase.Tables("FeedIDList"),FeedIDListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFeedIDList) Is Nothing) Then
                Me.tableFeedIDList.InitVars
            End If
        End If
        Me.tableFeedlotTypesList = CType(MyBase.Tables("FeedlotTypesList"),FeedlotTypesListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFeedlotTypesList) Is Nothing) Then
                Me.tableFeedlotTypesList.InitVars
            End If
        End If
        Me.tableFeedTypeList = CType(MyBase.Tables("FeedTypeList"),FeedTypeListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFeedTypeList) Is Nothing) Then
                Me.tableFeedTypeList.InitVars
            End If
        End If
        Me.tableFrameSizeList = CType(MyBase.Tables("FrameSizeList"),FrameSizeListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFrameSizeList) Is Nothing) Then
                Me.tableFrameSizeList.InitVars
            End If
        End If
        Me.tableGroupList = CType(MyBase.Tables("GroupList"),GroupListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGroupList) Is Nothing) Then
                Me.tableGroupList.InitVars
            End If
        End If
        Me.tableModeIDList = CType(MyBase.Tables("ModeIDList"),ModeIDListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableModeIDList) Is Nothing) Then
                Me.tableModeIDList.InitVars
            End If
        End If
        Me.tableModelIDList = CType(MyBase.Tables("ModelIDList"),ModelIDListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableModelIDList) Is Nothing) Then
                Me.tableModelIDList.InitVars
            End If
        End If
        Me.tableModelNameList = CType(MyBase.Tables("ModelNameList"),ModelNameListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableModelNameList) Is Nothing) Then
                Me.tableModelNameList.InitVars
            End If
        End If
        Me.tableModeNameList = CType(MyBase.Tables("ModeNameList"),ModeNameListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableModeNameList) Is Nothing) Then
                Me.tableModeNameList.InitVars
            End If
        End If
        Me.tablePenList = CType(MyBase.Tables("PenList"),PenListDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePenList) Is Nothing) Then
                Me.tablePenList.InitVars
            End If
        End If
        Me.tablePeriodDataSmall = CType(MyBase.Tables("PeriodDataSmall"),PeriodDataSmallDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePeriodDataSmall) Is Nothing) Then
                Me.tablePeriodDataSmall.InitVars
            End If
        End If
        Me.tableRecipeIDList = CType(MyBase.Tables("RecipeIDList"),RecipeIDListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecipeIDList) Is Nothing) Then
                Me.tableRecipeIDList.InitVars
            End If
        End If
        Me.tableRecipeList = CType(MyBase.Tables("RecipeList"),RecipeListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecipeList) Is Nothing) Then
                Me.tableRecipeList.InitVars
            End If
        End If
        Me.tableSexList = CType(MyBase.Tables("SexList"),SexListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSexList) Is Nothing) Then
                Me.tableSexList.InitVars
            End If
        End If
        Me.tableGroupFeedsData = CType(MyBase.Tables("GroupFeedsData"),GroupFeedsDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGroupFeedsData) Is Nothing) Then
                Me.tableGroupFeedsData.InitVars
            End If
        End If
        Me.tableFeedDataView1 = CType(MyBase.Tables("FeedDataView1"),FeedDataView1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableFeedDataView1) Is Nothing) Then
                Me.tableFeedDataView1.InitVars
            End If
        End If
        Me.relationSettingsEconomics = Me.Relations("SettingsEconomics")
        Me.relationCurrenciesSettings = Me.Relations("CurrenciesSettings")
        Me.relationEnvironmentSettings = Me.Relations("EnvironmentSettings")
        Me.relationModelsSettings = Me.Relations("ModelsSettings")
        Me.relationModesSettings = Me.Relations("ModesSettings")
        Me.relationBreedTypesCattleGroups = Me.Relations("BreedTypesCattleGroups")
        Me.relationEconomicsCattleGroups = Me.Relations("EconomicsCattleGroups")
        Me.relationEnvironmentCattleGroups = Me.Relations("EnvironmentCattleGroups")
        Me.relationFrameSizesCattleGroups = Me.Relations("FrameSizesCattleGroups")
        Me.relationSexesCattleGroups = Me.Relations("SexesCattleGroups")
        Me.relationFeedTypesFeedData = Me.Relations("FeedTypesFeedData")
        Me.relationFeedlotTypesFeedlot = Me.Relations("FeedlotTypesFeedlot")
        Me.relationCattleGroupsPeriods = Me.Relations("CattleGroupsPeriods")
        Me.relationCoatConditionPeriods = Me.Relations("CoatConditionPeriods")
        Me.relationRecipesPeriods = Me.Relations("RecipesPeriods")
        Me.relationFeedDataRecipeFeeds = Me.Relations("FeedDataRecipeFeeds")
        Me.relationRecipesRecipeFeeds = Me.Relations("RecipesRecipeFeeds")
        Me.relationPeriodsPens = Me.Relations("PeriodsPens")
        Me.relationPensPeriods = Me.Relations("PensPeriods")
        Me.relationCattleGroupsPeriods1 = Me.Relations("CattleGroupsPeriods1")
        Me.relationCoatConditionPeriods1 = Me.Relations("CoatConditionPeriods1")
        Me.relationPensPeriods1 = Me.Relations("PensPeriods1")
        Me.relationRecipesPeriods1 = Me.Relations("RecipesPeriods1")
        Me.relationGroupList_PeriodDataSmall = Me.Relations("GroupList_PeriodDataSmall")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "_JALNENEX_FeedlotDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/_JALNENEX_FeedlotDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCurrencies = New CurrenciesDataTable()
        MyBase.Tables.Add(Me.tableCurrencies)
        Me.tableDecimalFormats = New DecimalFormatsDataTable()
        MyBase.Tables.Add(Me.tableDecimalFormats)
        Me.tableEconomics = New EconomicsDataTable()
        MyBase.Tables.Add(Me.tableEconomics)
        Me.tableEnvironment = New EnvironmentDataTable()
        MyBase.Tables.Add(Me.tableEnvironment)
        Me.tableModels = New ModelsDataTable()
        MyBase.Tables.Add(Me.tableModels)
        Me.tableModes = New ModesDataTable()
        MyBase.Tables.Add(Me.tableModes)
        Me.tableBreedTypes = New BreedTypesDataTable()
        MyBase.Tables.Add(Me.tableBreedTypes)
        Me.tableFrameSizes = New FrameSizesDataTable()
        MyBase.Tables.Add(Me.tableFrameSizes)
        Me.tableSexes = New SexesDataTable()
        MyBase.Tables.Add(Me.tableSexes)
        Me.tableSettings = New SettingsDataTable()
        MyBase.Tables.Add(Me.tableSettings)
        Me.tableCattleGroups = New CattleGroupsDataTable()
        MyBase.Tables.Add(Me.tableCattleGroups)
        Me.tableCoatCondition = New CoatConditionDataTable()
        MyBase.Tables.Add(Me.tableCoatCondition)
        Me.tableFeedData = New FeedDataDataTable()
        MyBase.Tables.Add(Me.tableFeedData)
        Me.tableFeedlot = New FeedlotDataTable()
        MyBase.Tables.Add(Me.tableFeedlot)
        Me.tableFeedlotFeeds = New FeedlotFeedsDataTable()
        MyBase.Tables.Add(Me.tableFeedlotFeeds)
        Me.tableFeedlotTypes = New FeedlotTypesDataTable()
        MyBase.Tables.Add(Me.tableFeedlotTypes)
        Me.tableFeedTypes = New FeedTypesDataTable()
        MyBase.Tables.Add(Me.tableFeedTypes)
        Me.tablePens = New PensDataTable()
        MyBase.Tables.Add(Me.tablePens)
        Me.tablePeriods = New PeriodsDataTable()
        MyBase.Tables.Add(Me.tablePeriods)
        Me.tableRecipeFeeds = New RecipeFeedsDataTable()
        MyBase.Tables.Add(Me.tableRecipeFeeds)
        Me.tableRecipes = New RecipesDataTable()
        MyBase.Tables.Add(Me.tableRecipes)
        Me.tableRecipeFeedData = New RecipeFeedDataDataTable()
        MyBase.Tables.Add(Me.tableRecipeFeedData)
        Me.tablePeriods1 = New Periods1DataTable()
        MyBase.Tables.Add(Me.tablePeriods1)
        Me.tableBreedTypeList = New BreedTypeListDataTable()
        MyBase.Tables.Add(Me.tableBreedTypeList)
        Me.tableCoatConditionList = New CoatConditionListDataTable()
        MyBase.Tables.Add(Me.tableCoatConditionList)
        Me.tableCurrencyIDList = New CurrencyIDListDataTable()
        MyBase.Tables.Add(Me.tableCurrencyIDList)
        Me.tableCurrencyList = New CurrencyListDataTable()
        MyBase.Tables.Add(Me.tableCurrencyList)
        Me.tableDecimalFormatList = New DecimalFormatListDataTable()
        MyBase.Tables.Add(Me.tableDecimalFormatList)
        Me.tableEconomicsIDList = New EconomicsIDListDataTable()
        MyBase.Tables.Add(Me.tableEconomicsIDList)
        Me.tableEnvironmentList = New EnvironmentListDataTable()
        MyBase.Tables.Add(Me.tableEnvironmentList)
        Me.tableFeedIDList = New FeedIDListDataTable()
        MyBase.Tables.Add(Me.tableFeedIDList)
        Me.tableFeedlotTypesList = New FeedlotTypesListDataTable()
        MyBase.Tables.Add(Me.tableFeedlotTypesList)
        Me.tableFeedTypeList = New FeedTypeListDataTable()
        MyBase.Tables.Add(Me.tableFeedTypeList)
        Me.tableFrameSizeList = New FrameSizeListDataTable()
        MyBase.Tables.Add(Me.tableFrameSizeList)
        Me.tableGroupList = New GroupListDataTable()
        MyBase.Tables.Add(Me.tableGroupList)
        Me.tableModeIDList = New ModeIDListDataTable()
        MyBase.Tables.Add(Me.tableModeIDList)
        Me.tableModelIDList = New ModelIDListDataTable()
        MyBase.Tables.Add(Me.tableModelIDList)
        Me.tableModelNameList = New ModelNameListDataTable()
        MyBase.Tables.Add(Me.tableModelNameList)
        Me.tableModeNameList = New ModeNameListDataTable()
        MyBase.Tables.Add(Me.tableModeNameList)
        Me.tablePenList = New PenListDataTable()
        MyBase.Tables.Add(Me.tablePenList)
        Me.tablePeriodDataSmall = New PeriodDataSmallDataTable()
        MyBase.Tables.Add(Me.tablePeriodDataSmall)
        Me.tableRecipeIDList = New RecipeIDListDataTable()
        MyBase.Tables.Add(Me.tableRecipeIDList)
        Me.tableRecipeList = New RecipeListDataTable()
        MyBase.Tables.Add(Me.tableRecipeList)
        Me.tableSexList = New SexListDataTable()
        MyBase.Tables.Add(Me.tableSexList)
        Me.tableGroupFeedsData = New GroupFeedsDataDataTable()
        MyBase.Tables.Add(Me.tableGroupFeedsData)
        Me.tableFeedDataView1 = New FeedDataView1DataTable()
        MyBase.Tables.Add(Me.tableFeedDataView1)
        Me.relationSettingsEconomics = New Global.System.Data.DataRelation("SettingsEconomics", New Global.System.Data.DataColumn() {Me.tableSettings.EconNameColumn, Me.tableSettings.EconDateColumn}, New Global.System.Data.DataColumn() {Me.tableEconomics.EconNameColumn, Me.tableEconomics.EconDateColumn}, false)
        Me.Relations.Add(Me.relationSettingsEconomics)
        Me.relationCurrenciesSettings = New Global.System.Data.DataRelation("CurrenciesSettings", New Global.System.Data.DataColumn() {Me.tableCurrencies.CurrSymbolColumn}, New Global.System.Data.DataColumn() {Me.tableSettings.CurrencySymbolColumn}, false)
        Me.Relations.Add(Me.relationCurrenciesSettings)
        Me.relationEnvironmentSettings = New Global.System.Data.DataRelation("EnvironmentSettings", New Global.System.Data.DataColumn() {Me.tableEnvironment.EnvNameColumn}, New Global.System.Data.DataColumn() {Me.tableSettings.EnvNameColumn}, false)
        Me.Relations.Add(Me.relationEnvironmentSettings)
        Me.relationModelsSettings = New Global.System.Data.DataRelation("ModelsSettings", New Global.System.Data.DataColumn() {Me.tableModels.ModelNameColumn}, New Global.System.Data.DataColumn() {Me.tableSettings.ModelNameColumn}, false)
        Me.Relations.Add(Me.relationModelsSettings)
        Me.relationModesSettings = New Global.System.Data.DataRelation("ModesSettings", New Global.System.Data.DataColumn() {Me.tableModes.ModeNameColumn}, New Global.System.Data.DataColumn() {Me.tableSettings.ModeNameColumn}, false)
        Me.Relations.Add(Me.relationModesSettings)
        Me.relationBreedTypesCattleGroups = New Global.System.Data.DataRelation("BreedTypesCattleGroups", New Global.System.Data.DataColumn() {Me.tableBreedTypes.BreedTypeNameColumn}, New Global.System.Data.DataColumn() {Me.tableCattleGroups.BreedTypeColumn}, false)
        Me.Relations.Add(Me.relationBreedTypesCattleGroups)
        Me.relationEconomicsCattleGroups = New Global.System.Data.DataRelation("EconomicsCattleGroups", New Global.System.Data.DataColumn() {Me.tableEconomics.EconNameColumn, Me.tableEconomics.EconDateColumn}, New Global.System.Data.DataColumn() {Me.tableCattleGroups.EconNameColumn, Me.tableCattleGroups.EconDateColumn}, false)
        Me.Relations.Add(Me.relationEconomicsCattleGroups)
        Me.relationEnvironmentCattleGroups = New Global.System.Data.DataRelation("EnvironmentCattleGroups", New Global.System.Data.DataColumn() {Me.tableEnvironment.EnvNameColumn}, New Global.System.Data.DataColumn() {Me.tableCattleGroups.EnvNameColumn}, false)
        Me.Relations.Add(Me.relationEnvironmentCattleGroups)
        Me.relationFrameSizesCattleGroups = New Global.System.Data.DataRelation("FrameSizesCattleGroups", New Global.System.Data.DataColumn() {Me.tableFrameSizes.FrameSizeNameColumn}, New Global.System.Data.DataColumn() {Me.tableCattleGroups.FrameSizeColumn}, false)
        Me.Relations.Add(Me.relationFrameSizesCattleGroups)
        Me.relationSexesCattleGroups = New Global.System.Data.DataRelation("SexesCattleGroups", New Global.System.Data.DataColumn() {Me.tableSexes.SexNameColumn}, New Global.System.Data.DataColumn() {Me.tableCattleGroups.SexColumn}, false)
        Me.Relations.Add(Me.relationSexesCattleGroups)
        Me.relationFeedTypesFeedData = New Global.System.Data.DataRelation("FeedTypesFeedData", New Global.System.Data.DataColumn() {Me.tableFeedTypes.FeedTypeNameColumn}, New Global.System.Data.DataColumn() {Me.tableFeedData.FeedTypeColumn}, false)
        Me.Relations.Add(Me.relationFeedTypesFeedData)
        Me.relationFeedlotTypesFeedlot = New Global.System.Data.DataRelation("FeedlotTypesFeedlot", New Global.System.Data.DataColumn() {Me.tableFeedlotTypes.FeedlotTypeNameColumn}, New Global.System.Data.DataColumn() {Me.tableFeedlot.FeedlotTypeColumn}, false)
        Me.Relations.Add(Me.relationFeedlotTypesFeedlot)
        Me.relationCattleGroupsPeriods = New Global.System.Data.DataRelation("CattleGroupsPeriods", New Global.System.Data.DataColumn() {Me.tableCattleGroups.GroupNameColumn, Me.tableCattleGroups.GroupArrivalDateColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods.GroupNameColumn, Me.tablePeriods.GroupArrivalDateColumn}, false)
        Me.Relations.Add(Me.relationCattleGroupsPeriods)
        Me.relationCoatConditionPeriods = New Global.System.Data.DataRelation("CoatConditionPeriods", New Global.System.Data.DataColumn() {Me.tableCoatCondition.CoatCondNameColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods.PeriodCoatConditionColumn}, false)
        Me.Relations.Add(Me.relationCoatConditionPeriods)
        Me.relationRecipesPeriods = New Global.System.Data.DataRelation("RecipesPeriods", New Global.System.Data.DataColumn() {Me.tableRecipes.RecipeNameColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods.PeriodRecipeNameColumn}, false)
        Me.Relations.Add(Me.relationRecipesPeriods)
        Me.relationFeedDataRecipeFeeds = New Global.System.Data.DataRelation("FeedDataRecipeFeeds", New Global.System.Data.DataColumn() {Me.tableFeedData.FeedIDColumn}, New Global.System.Data.DataColumn() {Me.tableRecipeFeeds.FeedIDColumn}, false)
        Me.Relations.Add(Me.relationFeedDataRecipeFeeds)
        Me.relationRecipesRecipeFeeds = New Global.System.Data.DataRelation("RecipesRecipeFeeds", New Global.System.Data.DataColumn() {Me.tableRecipes.RecipeIDColumn}, New Global.System.Data.DataColumn() {Me.tableRecipeFeeds.RecipeIDColumn}, false)
        Me.Relations.Add(Me.relationRecipesRecipeFeeds)
        Me.relationPeriodsPens = New Global.System.Data.DataRelation("PeriodsPens", New Global.System.Data.DataColumn() {Me.tablePeriods.PeriodPenColumn}, New Global.System.Data.DataColumn() {Me.tablePens.PenNameColumn}, false)
        Me.Relations.Add(Me.relationPeriodsPens)
        Me.relationPensPeriods = New Global.System.Data.DataRelation("PensPeriods", New Global.System.Data.DataColumn() {Me.tablePens.PenNameColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods.PeriodPenColumn}, false)
        Me.Relations.Add(Me.relationPensPeriods)
        Me.relationCattleGroupsPeriods1 = New Global.System.Data.DataRelation("CattleGroupsPeriods1", New Global.System.Data.DataColumn() {Me.tableCattleGroups.GroupNameColumn, Me.tableCattleGroups.GroupArrivalDateColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods1.GroupNameColumn, Me.tablePeriods1.GroupArrivalDateColumn}, false)
        Me.Relations.Add(Me.relationCattleGroupsPeriods1)
        Me.relationCoatConditionPeriods1 = New Global.System.Data.DataRelation("CoatConditionPeriods1", New Global.System.Data.DataColumn() {Me.tableCoatCondition.CoatCondNameColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods1.PeriodCoatConditionColumn}, false)
        Me.Relations.Add(Me.relationCoatConditionPeriods1)
        Me.relationPensPeriods1 = New Global.System.Data.DataRelation("PensPeriods1", New Global.System.Data.DataColumn() {Me.tablePens.PenNameColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods1.PeriodPenColumn}, false)
        Me.Relations.Add(Me.relationPensPeriods1)
        Me.relationRecipesPeriods1 = New Global.System.Data.DataRelation("RecipesPeriods1", New Global.System.Data.DataColumn() {Me.tableRecipes.RecipeNameColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods1.PeriodRecipeNameColumn}, false)
        Me.Relations.Add(Me.relationRecipesPeriods1)
        Me.relationGroupList_PeriodDataSmall = New Global.System.Data.DataRelation("GroupList_PeriodDataSmall", New Global.System.Data.DataColumn() {Me.tableGroupList.GroupNameColumn, Me.tableGroupList.GroupArrivalDateColumn}, New Global.System.Data.DataColumn() {Me.tablePeriodDataSmall.GroupNameColumn, Me.tablePeriodDataSmall.GroupArrivalDateColumn}, false)
        Me.Relations.Add(Me.relationGroupList_PeriodDataSmall)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCurrencies() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeDecimalFormats() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeEconomics() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeEnvironment() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeModels() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeModes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeBreedTypes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeFrameSizes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSexes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSettings() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCattleGroups() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeCoatCondition() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeFeedData() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeFeedlot() As Boolean
        Return false
    End Function
    
End Class
