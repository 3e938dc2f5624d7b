Option Strict Off
Option Explicit On

Partial Public Class _JALNENEX_Feedlot_EmptyDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableBreedTypes As BreedTypesDataTable
    
    Private tableCattleGroups As CattleGroupsDataTable
    
    Private tableCoatCondition As CoatConditionDataTable
    
    Private tableCurrencies As CurrenciesDataTable
    
    Private tableDecimalFormats As DecimalFormatsDataTable
    
    Private tableEconomics As EconomicsDataTable
    
    Private tableEnvironment As EnvironmentDataTable
    
    Private tableFeedData As FeedDataDataTable
    
    Private tableFeedlot As FeedlotDataTable
    
    Private tableFeedlotFeeds As FeedlotFeedsDataTable
    
    Private tableFeedlotTypes As FeedlotTypesDataTable
    
    Private tableFeedTypes As FeedTypesDataTable
    
    Private tableFrameSizes As FrameSizesDataTable
    
    Private tableModels As ModelsDataTable
    
    Private tableModes As ModesDataTable
    
    Private tablePens As PensDataTable
    
    Private tablePeriods As PeriodsDataTable
    
    Private tableRecipeFeeds As RecipeFeedsDataTable
    
    Private tableRecipes As RecipesDataTable
    
    Private tableSettings As SettingsDataTable
    
    Private tableSexes As SexesDataTable
    
    Private tableBreedTypeList As BreedTypeListDataTable
    
    Private tableCoatConditionList As CoatConditionListDataTable
    
    Private tableCurrencyIDList As CurrencyIDListDataTable
    
    Private tableCurrencyList As CurrencyListDataTable
    
    Private tableDecimalFormatList As DecimalFormatListDataTable
    
    Private tableEconomicsIDList As EconomicsIDListDataTable
    
    Private tableEnvironmentList As EnvironmentListDataTable
    
    Private tableFeedIDList As FeedIDListDataTable
    
    Private tableFeedlotTypesList As FeedlotTypesListDataTable
    
    Private tableFeedTypeList As FeedTypeListDataTable
    
    Private tableFrameSizeList As FrameSizeListDataTable
    
    Private tableGroupList As GroupListDataTable
    
    Private tableModeIDList As ModeIDListDataTable
    
    Private tableModelIDList As ModelIDListDataTable
    
    Private tableModelNameList As ModelNameListDataTable
    
    Private tableModeNameList As ModeNameListDataTable
    
    Private tablePenList As PenListDataTable
    
    Private tablePeriodDataSmall As PeriodDataSmallDataTable
    
    Private tableRecipeIDList As RecipeIDListDataTable
    
    Private tableRecipeList As RecipeListDataTable
    
    Private tableSexList As SexListDataTable
    
    Private _relation_1FAB404B_027A_4FB4_A2DE_7FBF75FAF27F_ As Global.System.Data.DataRelation
    
    Private _relation_BD0CE4D2_B8E2_4A81_A66E_60F6F68DB21B_ As Global.System.Data.DataRelation
    
    Private _relation_6ACB27CD_3994_4D93_8E1A_BE0872D9AD2E_ As Global.System.Data.DataRelation
    
    Private _relation_21C8CC1E_F7CA_477B_8524_0B43AE683D16_ As Global.System.Data.DataRelation
    
    Private _relation_4E02BF8E_F93A_43CC_BD41_AC48DC7D6543_ As Global.System.Data.DataRelation
    
    Private _relation_99102271_8923_4BA2_BDA0_5FDC6B5C77BA_ As Global.System.Data.DataRelation
    
    Private _relation_082FAE62_EFE1_48BD_9F04_B5D173A0C68F_ As Global.System.Data.DataRelation
    
    Private _relation_5D94ACC8_3DB7_425C_9E0E_99E1274B69FD_ As Global.System.Data.DataRelation
    
    Private _relation_E575F161_C196_4228_AD97_A3F56D96C212_ As Global.System.Data.DataRelation
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub CattleGroupsRowChangeEventHandler(ByVal sender As Object, ByVal e As CattleGroupsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub EconomicsRowChangeEventHandler(ByVal sender As Object, ByVal e As EconomicsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub EnvironmentRowChangeEventHandler(ByVal sender As Object, ByVal e As EnvironmentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub FeedDataRowChangeEventHandler(ByVal sender As Object, ByVal e As FeedDataRowChangeEvent)
    
End Class
