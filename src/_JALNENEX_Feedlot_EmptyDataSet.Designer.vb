Partial Public Class _JALNENEX_Feedlot_EmptyDataSet
    Inherits Global.System.Data.DataSet

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableBreedTypes = CType(MyBase.Tables("BreedTypes"), BreedTypesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableBreedTypes) Is Nothing) Then
                Me.tableBreedTypes.InitVars()
            End If
        End If
        Me.tableCattleGroups = CType(MyBase.Tables("CattleGroups"), CattleGroupsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableCattleGroups) Is Nothing) Then
                Me.tableCattleGroups.InitVars()
            End If
        End If
        Me.tableCoatCondition = CType(MyBase.Tables("CoatCondition"), CoatConditionDataTable)
        If (initTable = True) Then
            If (Not (Me.tableCoatCondition) Is Nothing) Then
                Me.tableCoatCondition.InitVars()
            End If
        End If
        Me.tableCurrencies = CType(MyBase.Tables("Currencies"), CurrenciesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableCurrencies) Is Nothing) Then
                Me.tableCurrencies.InitVars()
            End If
        End If
        Me.tableDecimalFormats = CType(MyBase.Tables("DecimalFormats"), DecimalFormatsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableDecimalFormats) Is Nothing) Then
                Me.tableDecimalFormats.InitVars()
            End If
        End If
        Me.tableEconomics = CType(MyBase.Tables("Economics"), EconomicsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEconomics) Is Nothing) Then
                Me.tableEconomics.InitVars()
            End If
        End If
        Me.tableEnvironment = CType(MyBase.Tables("Environment"), EnvironmentDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEnvironment) Is Nothing) Then
                Me.tableEnvironment.InitVars()
            End If
        End If
        Me.tableFeedData = CType(MyBase.Tables("FeedData"), FeedDataDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFeedData) Is Nothing) Then
                Me.tableFeedData.InitVars()
            End If
        End If
        Me.tableFeedlot = CType(MyBase.Tables("Feedlot"), FeedlotDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFeedlot) Is Nothing) Then
                Me.tableFeedlot.InitVars()
            End If
        End If
        Me.tableFeedlotFeeds = CType(MyBase.Tables("FeedlotFeeds"), FeedlotFeedsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFeedlotFeeds) Is Nothing) Then
                Me.tableFeedlotFeeds.InitVars()
            End If
        End If
        Me.tableFeedlotTypes = CType(MyBase.Tables("FeedlotTypes"), FeedlotTypesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFeedlotTypes) Is Nothing) Then
                Me.tableFeedlotTypes.InitVars()
            End If
        End If
        Me.tableFeedTypes = CType(MyBase.Tables("FeedTypes"), FeedTypesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFeedTypes) Is Nothing) Then
                Me.tableFeedTypes.InitVars()
            End If
        End If
        Me.tableFrameSizes = CType(MyBase.Tables("FrameSizes"), FrameSizesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFrameSizes) Is Nothing) Then
                Me.tableFrameSizes.InitVars()
            End If
        End If
        Me.tableModels = CType(MyBase.Tables("Models"), ModelsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableModels) Is Nothing) Then
                Me.tableModels.InitVars()
            End If
        End If
        Me.tableModes = CType(MyBase.Tables("Modes"), ModesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableModes) Is Nothing) Then
                Me.tableModes.InitVars()
            End If
        End If
        Me.tablePens = CType(MyBase.Tables("Pens"), PensDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePens) Is Nothing) Then
                Me.tablePens.InitVars()
            End If
        End If
        Me.tablePeriods = CType(MyBase.Tables("Periods"), PeriodsDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePeriods) Is Nothing) Then
                Me.tablePeriods.InitVars()
            End If
        End If
        Me.tableRecipeFeeds = CType(MyBase.Tables("RecipeFeeds"), RecipeFeedsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableRecipeFeeds) Is Nothing) Then
                Me.tableRecipeFeeds.InitVars()
            End If
        End If
        Me.tableRecipes = CType(MyBase.Tables("Recipes"), RecipesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableRecipes) Is Nothing) Then
                Me.tableRecipes.InitVars()
            End If
        End If
        Me.tableSettings = CType(MyBase.Tables("Settings"), SettingsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSettings) Is Nothing) Then
                Me.tableSettings.InitVars()
            End If
        End If
        Me.tableSexes = CType(MyBase.Tables("Sexes"), SexesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSexes) Is Nothing) Then
                Me.tableSexes.InitVars()
            End If
        End If
        Me.tableBreedTypeList = CType(MyBase.Tables("BreedTypeList"), BreedTypeListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableBreedTypeList) Is Nothing) Then
                Me.tableBreedTypeList.InitVars()
            End If
        End If
        Me.tableCoatConditionList = CType(MyBase.Tables("CoatConditionList"), CoatConditionListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableCoatConditionList) Is Nothing) Then
                Me.tableCoatConditionList.InitVars()
            End If
        End If
        Me.tableCurrencyIDList = CType(MyBase.Tables("CurrencyIDList"), CurrencyIDListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableCurrencyIDList) Is Nothing) Then
                Me.tableCurrencyIDList.InitVars()
            End If
        End If
        Me.tableCurrencyList = CType(MyBase.Tables("CurrencyList"), CurrencyListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableCurrencyList) Is Nothing) Then
                Me.tableCurrencyList.InitVars()
            End If
        End If
        Me.tableDecimalFormatList = CType(MyBase.Tables("DecimalFormatList"), DecimalFormatListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableDecimalFormatList) Is Nothing) Then
                Me.tableDecimalFormatList.InitVars()
            End If
        End If
        Me.tableEconomicsIDList = CType(MyBase.Tables("EconomicsIDList"), EconomicsIDListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEconomicsIDList) Is Nothing) Then
                Me.tableEconomicsIDList.InitVars()
            End If
        End If
        Me.tableEnvironmentList = CType(MyBase.Tables("EnvironmentList"), EnvironmentListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEnvironmentList) Is Nothing) Then
                Me.tableEnvironmentList.InitVars()
            End If
        End If
        Me.tableFeedIDList = CType(MyBase.Tables("FeedIDList"), FeedIDListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFeedIDList) Is Nothing) Then
                Me.tableFeedIDList.InitVars()
            End If
        End If
        Me.tableFeedlotTypesList = CType(MyBase.Tables("FeedlotTypesList"), FeedlotTypesListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFeedlotTypesList) Is Nothing) Then
                Me.tableFeedlotTypesList.InitVars()
            End If
        End If
        Me.tableFeedTypeList = CType(MyBase.Tables("FeedTypeList"), FeedTypeListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFeedTypeList) Is Nothing) Then
                Me.tableFeedTypeList.InitVars()
            End If
        End If
        Me.tableFrameSizeList = CType(MyBase.Tables("FrameSizeList"), FrameSizeListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFrameSizeList) Is Nothing) Then
                Me.tableFrameSizeList.InitVars()
            End If
        End If
        Me.tableGroupList = CType(MyBase.Tables("GroupList"), GroupListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableGroupList) Is Nothing) Then
                Me.tableGroupList.InitVars()
            End If
        End If
        Me.tableModeIDList = CType(MyBase.Tables("ModeIDList"), ModeIDListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableModeIDList) Is Nothing) Then
                Me.tableModeIDList.InitVars()
            End If
        End If
        Me.tableModelIDList = CType(MyBase.Tables("ModelIDList"), ModelIDListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableModelIDList) Is Nothing) Then
                Me.tableModelIDList.InitVars()
            End If
        End If
        Me.tableModelNameList = CType(MyBase.Tables("ModelNameList"), ModelNameListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableModelNameList) Is Nothing) Then
                Me.tableModelNameList.InitVars()
            End If
        End If
        Me.tableModeNameList = CType(MyBase.Tables("ModeNameList"), ModeNameListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableModeNameList) Is Nothing) Then
                Me.tableModeNameList.InitVars()
            End If
        End If
        Me.tablePenList = CType(MyBase.Tables("PenList"), PenListDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePenList) Is Nothing) Then
                Me.tablePenList.InitVars()
            End If
        End If
        Me.tablePeriodDataSmall = CType(MyBase.Tables("PeriodDataSmall"), PeriodDataSmallDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePeriodDataSmall) Is Nothing) Then
                Me.tablePeriodDataSmall.InitVars()
            End If
        End If
        Me.tableRecipeIDList = CType(MyBase.Tables("RecipeIDList"), RecipeIDListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableRecipeIDList) Is Nothing) Then
                Me.tableRecipeIDList.InitVars()
            End If
        End If
        Me.tableRecipeList = CType(MyBase.Tables("RecipeList"), RecipeListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableRecipeList) Is Nothing) Then
                Me.tableRecipeList.InitVars()
            End If
        End If
        Me.tableSexList = CType(MyBase.Tables("SexList"), SexListDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSexList) Is Nothing) Then
                Me.tableSexList.InitVars()
            End If
        End If
        Me._relation_1FAB404B_027A_4FB4_A2DE_7FBF75FAF27F_ = Me.Relations("{1FAB404B-027A-4FB4-A2DE-7FBF75FAF27F}")
        Me._relation_BD0CE4D2_B8E2_4A81_A66E_60F6F68DB21B_ = Me.Relations("{BD0CE4D2-B8E2-4A81-A66E-60F6F68DB21B}")
        Me._relation_6ACB27CD_3994_4D93_8E1A_BE0872D9AD2E_ = Me.Relations("{6ACB27CD-3994-4D93-8E1A-BE0872D9AD2E}")
        Me._relation_21C8CC1E_F7CA_477B_8524_0B43AE683D16_ = Me.Relations("{21C8CC1E-F7CA-477B-8524-0B43AE683D16}")
        Me._relation_4E02BF8E_F93A_43CC_BD41_AC48DC7D6543_ = Me.Relations("{4E02BF8E-F93A-43CC-BD41-AC48DC7D6543}")
        Me._relation_99102271_8923_4BA2_BDA0_5FDC6B5C77BA_ = Me.Relations("{99102271-8923-4BA2-BDA0-5FDC6B5C77BA}")
        Me._relation_082FAE62_EFE1_48BD_9F04_B5D173A0C68F_ = Me.Relations("{082FAE62-EFE1-48BD-9F04-B5D173A0C68F}")
        Me._relation_5D94ACC8_3DB7_425C_9E0E_99E1274B69FD_ = Me.Relations("{5D94ACC8-3DB7-425C-9E0E-99E1274B69FD}")
        Me._relation_E575F161_C196_4228_AD97_A3F56D96C212_ = Me.Relations("{E575F161-C196-4228-AD97-A3F56D96C212}")
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Sub InitClass()
        Me.DataSetName = "_JALNENEX_Feedlot_EmptyDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/_JALNENEX_Feedlot_EmptyDataSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBreedTypes = New BreedTypesDataTable()
        MyBase.Tables.Add(Me.tableBreedTypes)
        Me.tableCattleGroups = New CattleGroupsDataTable()
        MyBase.Tables.Add(Me.tableCattleGroups)
        Me.tableCoatCondition = New CoatConditionDataTable()
        MyBase.Tables.Add(Me.tableCoatCondition)
        Me.tableCurrencies = New CurrenciesDataTable()
        MyBase.Tables.Add(Me.tableCurrencies)
        Me.tableDecimalFormats = New DecimalFormatsDataTable()
        MyBase.Tables.Add(Me.tableDecimalFormats)
        Me.tableEconomics = New EconomicsDataTable()
        MyBase.Tables.Add(Me.tableEconomics)
        Me.tableEnvironment = New EnvironmentDataTable()
        MyBase.Tables.Add(Me.tableEnvironment)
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
        Me.tableFrameSizes = New FrameSizesDataTable()
        MyBase.Tables.Add(Me.tableFrameSizes)
        Me.tableModels = New ModelsDataTable()
        MyBase.Tables.Add(Me.tableModels)
        Me.tableModes = New ModesDataTable()
        MyBase.Tables.Add(Me.tableModes)
        Me.tablePens = New PensDataTable()
        MyBase.Tables.Add(Me.tablePens)
        Me.tablePeriods = New PeriodsDataTable()
        MyBase.Tables.Add(Me.tablePeriods)
        Me.tableRecipeFeeds = New RecipeFeedsDataTable()
        MyBase.Tables.Add(Me.tableRecipeFeeds)
        Me.tableRecipes = New RecipesDataTable()
        MyBase.Tables.Add(Me.tableRecipes)
        Me.tableSettings = New SettingsDataTable()
        MyBase.Tables.Add(Me.tableSettings)
        Me.tableSexes = New SexesDataTable()
        MyBase.Tables.Add(Me.tableSexes)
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
        Me._relation_1FAB404B_027A_4FB4_A2DE_7FBF75FAF27F_ = New Global.System.Data.DataRelation("{1FAB404B-027A-4FB4-A2DE-7FBF75FAF27F}", New Global.System.Data.DataColumn() {Me.tableEconomics.EconNameColumn, Me.tableEconomics.EconDateColumn}, New Global.System.Data.DataColumn() {Me.tableCattleGroups.EconNameColumn, Me.tableCattleGroups.EconDateColumn}, False)
        Me.Relations.Add(Me._relation_1FAB404B_027A_4FB4_A2DE_7FBF75FAF27F_)
        Me._relation_BD0CE4D2_B8E2_4A81_A66E_60F6F68DB21B_ = New Global.System.Data.DataRelation("{BD0CE4D2-B8E2-4A81-A66E-60F6F68DB21B}", New Global.System.Data.DataColumn() {Me.tableEnvironment.EnvNameColumn}, New Global.System.Data.DataColumn() {Me.tableCattleGroups.EnvNameColumn}, False)
        Me.Relations.Add(Me._relation_BD0CE4D2_B8E2_4A81_A66E_60F6F68DB21B_)
        Me._relation_6ACB27CD_3994_4D93_8E1A_BE0872D9AD2E_ = New Global.System.Data.DataRelation("{6ACB27CD-3994-4D93-8E1A-BE0872D9AD2E}", New Global.System.Data.DataColumn() {Me.tableSettings.EconNameColumn, Me.tableSettings.EconDateColumn}, New Global.System.Data.DataColumn() {Me.tableEconomics.EconNameColumn, Me.tableEconomics.EconDateColumn}, False)
        Me.Relations.Add(Me._relation_6ACB27CD_3994_4D93_8E1A_BE0872D9AD2E_)
        Me._relation_21C8CC1E_F7CA_477B_8524_0B43AE683D16_ = New Global.System.Data.DataRelation("{21C8CC1E-F7CA-477B-8524-0B43AE683D16}", New Global.System.Data.DataColumn() {Me.tablePens.PenNameColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods.PeriodPenColumn}, False)
        Me.Relations.Add(Me._relation_21C8CC1E_F7CA_477B_8524_0B43AE683D16_)
        Me._relation_4E02BF8E_F93A_43CC_BD41_AC48DC7D6543_ = New Global.System.Data.DataRelation("{4E02BF8E-F93A-43CC-BD41-AC48DC7D6543}", New Global.System.Data.DataColumn() {Me.tableCattleGroups.GroupNameColumn, Me.tableCattleGroups.GroupArrivalDateColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods.GroupNameColumn, Me.tablePeriods.GroupArrivalDateColumn}, False)
        Me.Relations.Add(Me._relation_4E02BF8E_F93A_43CC_BD41_AC48DC7D6543_)
        Me._relation_99102271_8923_4BA2_BDA0_5FDC6B5C77BA_ = New Global.System.Data.DataRelation("{99102271-8923-4BA2-BDA0-5FDC6B5C77BA}", New Global.System.Data.DataColumn() {Me.tableRecipes.RecipeNameColumn}, New Global.System.Data.DataColumn() {Me.tablePeriods.PeriodRecipeNameColumn}, False)
        Me.Relations.Add(Me._relation_99102271_8923_4BA2_BDA0_5FDC6B5C77BA_)
        Me._relation_082FAE62_EFE1_48BD_9F04_B5D173A0C68F_ = New Global.System.Data.DataRelation("{082FAE62-EFE1-48BD-9F04-B5D173A0C68F}", New Global.System.Data.DataColumn() {Me.tableFeedData.FeedIDColumn}, New Global.System.Data.DataColumn() {Me.tableRecipeFeeds.FeedIDColumn}, False)
        Me.Relations.Add(Me._relation_082FAE62_EFE1_48BD_9F04_B5D173A0C68F_)
        Me._relation_5D94ACC8_3DB7_425C_9E0E_99E1274B69FD_ = New Global.System.Data.DataRelation("{5D94ACC8-3DB7-425C-9E0E-99E1274B69FD}", New Global.System.Data.DataColumn() {Me.tableRecipes.RecipeIDColumn}, New Global.System.Data.DataColumn() {Me.tableRecipeFeeds.RecipeIDColumn}, False)
        Me.Relations.Add(Me._relation_5D94ACC8_3DB7_425C_9E0E_99E1274B69FD_)
        Me._relation_E575F161_C196_4228_AD97_A3F56D96C212_ = New Global.System.Data.DataRelation("{E575F161-C196-4228-AD97-A3F56D96C212}", New Global.System.Data.DataColumn() {Me.tableEnvironment.EnvNameColumn}, New Global.System.Data.DataColumn() {Me.tableSettings.EnvNameColumn}, False)
        Me.Relations.Add(Me._relation_E575F161_C196_4228_AD97_A3F56D96C212_)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeBreedTypes() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeCattleGroups() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeCoatCondition() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeCurrencies() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeDecimalFormats() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeEconomics() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeEnvironment() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeFeedData() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeFeedlot() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeFeedlotFeeds() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeFeedlotTypes() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeFeedTypes() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeFrameSizes() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeModels() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeModes() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializePens() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializePeriods() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeRecipeFeeds() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeRecipes() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeSettings() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeSexes() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeBreedTypeList() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeCoatConditionList() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeCurrencyIDList() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeCurrencyList() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeDecimalFormatList() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeEconomicsIDList() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeEnvironmentList() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeFeedIDList() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
    Private Function ShouldSerializeFeedlotTypesList() As Boolean
        Return False
    End Function

End Class
