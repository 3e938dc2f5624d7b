Option Strict Off
Option Explicit On

Partial Public Class _JALNENEX_FeedlotDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCurrencies As CurrenciesDataTable
    
    Private tableDecimalFormats As DecimalFormatsDataTable
    
    Private tableEconomics As EconomicsDataTable
    
    Private tableEnvironment As EnvironmentDataTable
    
    Private tableModels As ModelsDataTable
    
    Private tableModes As ModesDataTable
    
    Private tableBreedTypes As BreedTypesDataTable
    
    Private tableFrameSizes As FrameSizesDataTable
    
    Private tableSexes As SexesDataTable
    
    Private tableSettings As SettingsDataTable
    
    Private tableCattleGroups As CattleGroupsDataTable
    
    Private tableCoatCondition As CoatConditionDataTable
    
    Private tableFeedData As FeedDataDataTable
    
    Private tableFeedlot As FeedlotDataTable
    
    Private tableFeedlotFeeds As FeedlotFeedsDataTable
    
    Private tableFeedlotTypes As FeedlotTypesDataTable
    
    Private tableFeedTypes As FeedTypesDataTable
    
    Private tablePens As PensDataTable
    
    Private tablePeriods As PeriodsDataTable
    
    Private tableRecipeFeeds As RecipeFeedsDataTable
    
    Private tableRecipes As RecipesDataTable
    
    Private tableRecipeFeedData As RecipeFeedDataDataTable
    
    Private tablePeriods1 As Periods1DataTable
    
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
    
    Private tableGroupFeedsData As GroupFeedsDataDataTable
    
    Private tableFeedDataView1 As FeedDataView1DataTable
    
    Private relationSettingsEconomics As Global.System.Data.DataRelation
    
    Private relationCurrenciesSettings As Global.System.Data.DataRelation
    
    Private relationEnvironmentSettings As Global.System.Data.DataRelation
    
    Private relationModelsSettings As Global.System.Data.DataRelation
    
    Private relationModesSettings As Global.System.Data.DataRelation
    
    Private relationBreedTypesCattleGroups As Global.System.Data.DataRelation
    
    Private relationEconomicsCattleGroups As Global.System.Data.DataRelation
    
    Private relationEnvironmentCattleGroups As Global.System.Data.DataRelation
    
    Private relationFrameSizesCattleGroups As Global.System.Data.DataRelation
    
    Private relationSexesCattleGroups As Global.System.Data.DataRelation
    
    Private relationFeedTypesFeedData As Global.System.Data.DataRelation
    
    Private relationFeedlotTypesFeedlot As Global.System.Data.DataRelation
    
    Private relationCattleGroupsPeriods As Global.System.Data.DataRelation
    
    Private relationCoatConditionPeriods As Global.System.Data.DataRelation
    
    Private relationRecipesPeriods As Global.System.Data.DataRelation
    
    Private relationFeedDataRecipeFeeds As Global.System.Data.DataRelation
    
    Private relationRecipesRecipeFeeds As Global.System.Data.DataRelation
    
    Private relationPeriodsPens As Global.System.Data.DataRelation
    
    Private relationPensPeriods As Global.System.Data.DataRelation
    
    Private relationCattleGroupsPeriods1 As Global.System.Data.DataRelation
    
    Private relationCoatConditionPeriods1 As Global.System.Data.DataRelation
    
    Private relationPensPeriods1 As Global.System.Data.DataRelation
    
    Private relationRecipesPeriods1 As Global.System.Data.DataRelation
    
    Private relationGroupList_PeriodDataSmall As Global.System.Data.DataRelation
    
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Currencies() As CurrenciesDataTable
        Get
            Return Me.tableCurrencies
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Environment() As EnvironmentDataTable
        Get
            Return Me.tableEnvironment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Models() As ModelsDataTable
        Get
            Return Me.tableModels
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Modes() As ModesDataTable
        Get
            Return Me.tableModes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Settings() As SettingsDataTable
        Get
            Return Me.tableSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Economics() As EconomicsDataTable
        Get
            Return Me.tableEconomics
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BreedTypes() As BreedTypesDataTable
        Get
            Return Me.tableBreedTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FrameSizes() As FrameSizesDataTable
        Get
            Return Me.tableFrameSizes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Sexes() As SexesDataTable
        Get
            Return Me.tableSexes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Pens() As PensDataTable
        Get
            Return Me.tablePens
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FeedTypes() As FeedTypesDataTable
        Get
            Return Me.tableFeedTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CattleGroups() As CattleGroupsDataTable
        Get
            Return Me.tableCattleGroups
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Recipes() As RecipesDataTable
        Get
            Return Me.tableRecipes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CoatCondition() As CoatConditionDataTable
        Get
            Return Me.tableCoatCondition
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FeedData() As FeedDataDataTable
        Get
            Return Me.tableFeedData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FeedlotTypes() As FeedlotTypesDataTable
        Get
            Return Me.tableFeedlotTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Periods() As PeriodsDataTable
        Get
            Return Me.tablePeriods
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Periods1() As Periods1DataTable
        Get
            Return Me.tablePeriods1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RecipeFeeds() As RecipeFeedsDataTable
        Get
            Return Me.tableRecipeFeeds
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FeedlotFeeds() As FeedlotFeedsDataTable
        Get
            Return Me.tableFeedlotFeeds
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Feedlot() As FeedlotDataTable
        Get
            Return Me.tableFeedlot
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DecimalFormats() As DecimalFormatsDataTable
        Get
            Return Me.tableDecimalFormats
        End Get
    End Property
    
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
    Public Delegate Sub EnvironmentRowChangeEventHandler(ByVal sender As Object, ByVal e As EnvironmentRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub ModelsRowChangeEventHandler(ByVal sender As Object, ByVal e As ModelsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub SettingsRowChangeEventHandler(ByVal sender As Object, ByVal e As SettingsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub CattleGroupsRowChangeEventHandler(ByVal sender As Object, ByVal e As CattleGroupsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub CoatConditionRowChangeEventHandler(ByVal sender As Object, ByVal e As CoatConditionRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub Periods1RowChangeEventHandler(ByVal sender As Object, ByVal e As Periods1RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub GroupFeedsDataRowChangeEventHandler(ByVal sender As Object, ByVal e As GroupFeedsDataRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub FeedDataView1RowChangeEventHandler(ByVal sender As Object, ByVal e As FeedDataView1RowChangeEvent)
    
End Class
