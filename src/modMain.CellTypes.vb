Imports System.Net.Sockets
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Resources
Imports System.Data.SqlClient
Imports System.Management
Imports FarPoint.Win.Spread.CellType
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.VisualStyles
Imports System.Security.Cryptography

Partial Module modMain

#Region "Sub SetupCellTypes()"
    ''' <summary>
    ''' Each With block works on an object it does not construct here, so any ...CT field that is
    ''' Nothing when this runs throws a NullReferenceException at its first property assignment.
    ''' Blocks run top to bottom and do not depend on each other, so their order does not matter
    ''' except that ItemList and ItemDataList are reused further down.
    ''' </summary>
    Public Sub SetupCellTypes()
        ' Plain text stays on one line with no wrapping. WrapTextCT below wraps and accepts
        ' multiple lines, so long notes belong in WrapTextCT cells rather than this one.
        With GeneralTextCT
            .AllowEditorVerticalAlign = True
            .WordWrap = False
        End With

        With WrapTextCT
            .AllowEditorVerticalAlign = True
            .WordWrap = True
            .Multiline = True
            .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        End With

        ' The pattern is copied from the current UI culture when this call runs, so US English
        ' gives "M/d/yyyy" and a German UI gives "dd.MM.yyyy". Changing the culture later leaves
        ' the old pattern in place until SetupCellTypes is called again.
        With GeneralCellAsDateCT
            .FormatString = Thread.CurrentThread.CurrentUICulture.DateTimeFormat.ShortDatePattern
            .IsDateFormat = True
        End With

        ' GeneralDateCT and GeneralDateTimeCT share the same GeneralDateMin to GeneralDateMax
        ' range. They differ only in whether the time of day is shown with the short date.
        With GeneralDateCT
            .MinimumDate = GeneralDateMin
            .MaximumDate = GeneralDateMax
            .DateTimeFormat = DateTimeFormat.ShortDate
        End With

        With GeneralDateTimeCT
            .MinimumDate = GeneralDateMin
            .MaximumDate = GeneralDateMax
            .DateTimeFormat = DateTimeFormat.ShortDateWithTime
        End With

        ' The four general currency types form a grid of two choices. The first is 0 or 2 decimal
        ' places, which pairs with the GeneralCurrency0Min/Max or GeneralCurrencyMin/Max bounds.
        ' The second is symbol hidden or shown. All four are right-aligned with thousands
        ' separators, so numbers in a column line up.
        With CurrencyNoSymbol0CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .ShowSeparator = True
            .MinimumValue = GeneralCurrency0Min
            .MaximumValue = GeneralCurrency0Max
            .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .ShowCurrencySymbol = False
        End With

        With CurrencyNoSymbol2CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .ShowSeparator = True
            .MinimumValue = GeneralCurrencyMin
            .MaximumValue = GeneralCurrencyMax
            .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .ShowCurrencySymbol = False
        End With

        With CurrencyWithSymbol0CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .ShowSeparator = True
            .MinimumValue = GeneralCurrency0Min
            .MaximumValue = GeneralCurrency0Max
            .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            ' The symbol text is copied in when this method runs. CurrencyWithSymbol0CT and
            ' CurrencyWithSymbol2CT always show it, whatever ShowCurrencySymbolInCell says.
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = True
        End With

        With CurrencyWithSymbol2CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .ShowSeparator = True
            .MinimumValue = GeneralCurrencyMin
            .MaximumValue = GeneralCurrencyMax
            .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = True
        End With

        ' GeneralDecimal0CT through GeneralDecimal3CT turn on the thousands separator. The 4, 5
        ' and 6 place versions never set ShowSeparator, so they keep whatever value the object
        ' already has.
        With GeneralDecimal0CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .ShowSeparator = True
        End With

        With GeneralDecimal1CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 1
            .ShowSeparator = True
        End With

        With GeneralDecimal2CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .ShowSeparator = True
        End With

        With GeneralDecimal3CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 3
            .ShowSeparator = True
        End With

        With GeneralDecimal4CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 4
        End With

        With GeneralDecimal5CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 5
        End With

        With GeneralDecimal6CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 6
        End With

        ' With ThreeState off, the check box has only checked and unchecked states and no
        ' indeterminate one.
        With GeneralCheckBoxCT
            .ThreeState = False
        End With

        ' From here on, each input-specific numeric type follows one pattern: a fixed number of
        ' decimal places plus its own matching *Min and *Max pair. To change the allowed range of
        ' a field, change its pair and call this method again.
        With NumPeriodsCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = NumPeriodsMin
            .MaximumValue = NumPeriodsMax
        End With

        With NumAnimalsPurchasedCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = NumAnimalsPurchasedMin
            .MaximumValue = NumAnimalsPurchasedMax
        End With

        With PurchasePriceCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = PurchasePriceMin
            .MaximumValue = PurchasePriceMax
            .CurrencySymbol = CurrencySymbol
            ' Money inputs such as purchase price, fees and feed price show the symbol only when
            ' ShowCurrencySymbolInCell is true. This lets one setting switch symbols on or off
            ' across all of these cells together.
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        With YardageFeeCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = YardageFeeMin
            .MaximumValue = YardageFeeMax
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        ' Both interest types use 3 decimal places, a finer step than the 2 places used for prices
        ' and fees.
        With InterestOnAnimalsCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 3
            .MinimumValue = InterestOnAnimalsMin
            .MaximumValue = InterestOnAnimalsMax
        End With

        With InterestOnFeedCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 3
            .MinimumValue = InterestOnFeedMin
            .MaximumValue = InterestOnFeedMax
        End With

        With TruckingInFeeCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = TruckingInFeeMin
            .MaximumValue = TruckingInFeeMax
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        With ProcessingInFeeCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = ProcessingInFeeMin
            .MaximumValue = ProcessingInFeeMax
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        With NumImplantsCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = NumImplantsMin
            .MaximumValue = NumImplantsMax
        End With

        With ImplantCostCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = ImplantCostMin
            .MaximumValue = ImplantCostMax
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        With SalePercentChoiceCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = SalePercentChoiceMin
            .MaximumValue = SalePercentChoiceMax
        End With

        With SaleSelectPriceCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = SaleSelectPriceMin
            .MaximumValue = SaleSelectPriceMax
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        With SaleChoicePriceCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = SaleChoicePriceMin
            .MaximumValue = SaleChoicePriceMax
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        With TruckingOutFeeCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = TruckingOutFeeMin
            .MaximumValue = TruckingOutFeeMax
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        With SalesFeeCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = SalesFeeMin
            .MaximumValue = SalesFeeMax
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        With PurchaseInWeightCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = PurchaseInWeightMin
            .MaximumValue = PurchaseInWeightMax
        End With

        With PurchaseInBCS9CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = PurchaseInBCS9Min
            .MaximumValue = PurchaseInBCS9Max
        End With

        ' Shrink values use 1 decimal place, while the weights around them use 0 and the BCS9
        ' scores use 2.
        With PurchaseInShrinkCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 1
            .MinimumValue = PurchaseInShrinkMin
            .MaximumValue = PurchaseInShrinkMax
        End With

        With SaleOutWeightCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = SaleOutWeightMin
            .MaximumValue = SaleOutWeightMax
        End With

        With SaleOutBCS9CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = SaleOutBCS9Min
            .MaximumValue = SaleOutBCS9Max
        End With

        With SaleOutShrinkCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 1
            .MinimumValue = SaleOutShrinkMin
            .MaximumValue = SaleOutShrinkMax
        End With

        ' These two arrays are filled again for each combo box. Each assignment makes a new array,
        ' so combo boxes set up earlier keep their own lists and are not changed by later reuse.
        Dim ItemList As String()
        Dim ItemDataList As String()

        'comboSexCT
        ItemList = {RM.GetString("Steer"), RM.GetString("Heifer"), RM.GetString("Bull")}
        ' ItemData is a parallel array of fixed strings that matches Items position by position.
        ' The second entry, for example, shows the result of RM.GetString("Heifer") but carries
        ' "Heifer" as its data. Any reorder or insertion must be made in both arrays at the same
        ' index, or a selection will map to the wrong key.
        ItemDataList = {"Steer", "Heifer", "Bull"}
        With comboSexCT
            .Items = ItemList
            .ItemData = ItemDataList
            .AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
            ' MaxDrop sets how many rows the open list shows before it scrolls. With 4 here and
            ' only three entries, the whole list fits.
            .MaxDrop = 4
        End With

        'comboFrameSizeCT
        ItemList = {RM.GetString("Small"), RM.GetString("Medium"), RM.GetString("Large")}
        ItemDataList = {"Small", "Medium", "Large"}
        With comboFrameSizeCT
            .Items = ItemList
            .ItemData = ItemDataList
            .AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
            ' With three sizes and MaxDrop 3, the list fits exactly without scrolling.
            .MaxDrop = 3
        End With

        'comboBreedTypeCT
        ItemList = {RM.GetString("Dairy"), RM.GetString("Dairy x Beef"), RM.GetString("Beef")}
        ' The "Dairy x Beef" data string contains spaces and a lowercase x. Any code that matches
        ' on this key must use the exact same text.
        ItemDataList = {"Dairy", "Dairy x Beef", "Beef"}
        With comboBreedTypeCT
            .Items = ItemList
            .ItemData = ItemDataList
            .AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
            .MaxDrop = 3
        End With

        With PurchaseInAgeDaysCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = PurchaseInAgeDaysMin
            .MaximumValue = PurchaseInAgeDaysMax
        End With

        With NumAnimalsSoldCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = NumAnimalsSoldMin
            .MaximumValue = NumAnimalsSoldMax
        End With

        With NumAnimalsDiedCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = NumAnimalsDiedMin
            .MaximumValue = NumAnimalsDiedMax
        End With

        With NumAnimalsRefedCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = NumAnimalsRefedMin
            .MaximumValue = NumAnimalsRefedMax
        End With

        With PeriodDaysCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = PeriodDaysMin
            .MaximumValue = PeriodDaysMax
        End With

        With PeriodInWeightCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = PeriodInWeightMin
            .MaximumValue = PeriodInWeightMax
        End With

        With PeriodInputtedADGCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = PeriodInputtedADGMin
            .MaximumValue = PeriodInputtedADGMax
        End With

        With PeriodDeathLossPercCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = PeriodDeathLossPercMin
            .MaximumValue = PeriodDeathLossPercMax
        End With

        With PeriodInputtedDMICT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = PeriodInputtedDMIMin
            .MaximumValue = PeriodInputtedDMIMax
        End With

        With PeriodStartNumAnimalsCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 0
            .MinimumValue = PeriodStartNumAnimalsMin
            .MaximumValue = PeriodStartNumAnimalsMax
        End With

        With PeriodBCS9CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = PeriodBCS9Min
            .MaximumValue = PeriodBCS9Max
        End With

        With PeriodManualDMIAdjCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 1
            .MinimumValue = PeriodManualDMIAdjMin
            .MaximumValue = PeriodManualDMIAdjMax
        End With

        With PeriodManualEnvAdjCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 1
            .MinimumValue = PeriodManualEnvAdjMin
            .MaximumValue = PeriodManualEnvAdjMax
        End With

        With PeriodTemperatureCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 1
            .MinimumValue = PeriodTemperatureMin
            .MaximumValue = PeriodTemperatureMax
        End With

        With PeriodWindSpeedCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 1
            .MinimumValue = PeriodWindSpeedMin
            .MaximumValue = PeriodWindSpeedMax
        End With

        With PeriodMudDepthCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 1
            .MinimumValue = PeriodMudDepthMin
            .MaximumValue = PeriodMudDepthMax
        End With

        ' The coat-condition list is set up without a naming comment, but it follows the same
        ' scheme of translated Items and fixed ItemData. The four entries run in order from Clean
        ' and Dry to Heavily Covered.
        ItemList = {RM.GetString("Clean and Dry"), RM.GetString("Mud on Legs"), RM.GetString("Mud on Body"), RM.GetString("Heavily Covered")}
        ItemDataList = {"Clean and Dry", "Mud on Legs", "Mud on Body", "Heavily Covered"}
        With comboCoatCondCT
            .Items = ItemList
            .ItemData = ItemDataList
            .AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
            .MaxDrop = 4
        End With

        With PeriodHairDepthCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 1
            .MinimumValue = PeriodHairDepthMin
            .MaximumValue = PeriodHairDepthMax
        End With

        ' There are only two feedlot types, so MaxDrop 5 leaves the list fully visible.
        ItemList = {RM.GetString("Feedlot"), RM.GetString("Stocker")}
        ItemDataList = {"Feedlot", "Stocker"}
        With comboFeedlotTypesCT
            .Items = ItemList
            .ItemData = ItemDataList
            .AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
            .MaxDrop = 5
        End With

        With RecipePerDMCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = RecipePerDMMin
            .MaximumValue = RecipePerDMMax
        End With

        ' The two arrays each hold 17 entries in the same order and must stay that long together.
        ' The data keys include "/" characters, as in "Commercial Min/Vit", so any comparison
        ' against them must use the full text.
        ItemList = {RM.GetString("Additive"), RM.GetString("Amino Acid"), RM.GetString("Animal Protein"), RM.GetString("Commercial Fat"), RM.GetString("Commercial Min/Vit"), RM.GetString("Commercial Protein"), RM.GetString("Energy"), RM.GetString("Fat"), RM.GetString("Grain Type Forage"), RM.GetString("Hay Crop Forage"), RM.GetString("Min/Vit"), RM.GetString("Plant Protein"), RM.GetString("Calf Liquid Feed"), RM.GetString("Tropical Energy"), RM.GetString("Tropical Grain Forage"), RM.GetString("Tropical Hay Crop Forage"), RM.GetString("Tropical Protein")}
        ItemDataList = {"Additive", "Amino Acid", "Animal Protein", "Commercial Fat", "Commercial Min/Vit", "Commercial Protein", "Energy", "Fat", "Grain Type Forage", "Hay Crop Forage", "Min/Vit", "Plant Protein", "Calf Liquid Feed", "Tropical Energy", "Tropical Grain Forage", "Tropical Hay Crop Forage", "Tropical Protein"}
        With comboFeedTypeCT
            .Items = ItemList
            .ItemData = ItemDataList
            .AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
            ' With 17 entries and MaxDrop 10, the open list shows ten rows and scrolls to reach
            ' the rest. AutoSearch MultipleCharacter lets typed letters jump to an entry without
            ' scrolling.
            .MaxDrop = 10
        End With

        ' Feed price follows the same symbol rule as the other money inputs, taking
        ' ShowCurrencySymbolInCell rather than always showing the symbol.
        With FeedPriceCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = FeedPriceMin
            .MaximumValue = FeedPriceMax
            .CurrencySymbol = CurrencySymbol
            .ShowCurrencySymbol = ShowCurrencySymbolInCell
        End With

        With FeedDMCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = FeedDMMin
            .MaximumValue = FeedDMMax
        End With

        With FeedCPCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = FeedCPMin
            .MaximumValue = FeedCPMax
        End With

        With FeedValAsPerDMCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = FeedValAsPerDMMin
            .MaximumValue = FeedValAsPerDMMax
        End With

        With FeedValAsPerCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = FeedValAsPerMin
            .MaximumValue = FeedValAsPerMax
        End With

        With FeedTDNCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = FeedTDNMin
            .MaximumValue = FeedTDNMax
        End With

        With FeedNECT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = FeedNEMin
            .MaximumValue = FeedNEMax
        End With

        With FeedDensityCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = FeedDensityMin
            .MaximumValue = FeedDensityMax
        End With

        ' Feed0to1CT is bounded by Feed0to1CTMin and Feed0to1CTMax, whose names keep the CT
        ' suffix, unlike most other limit pairs. FeedPAFCT below follows the same naming.
        With Feed0to1CT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = Feed0to1CTMin
            .MaximumValue = Feed0to1CTMax
        End With

        With FeedPAFCT
            .AllowEditorVerticalAlign = True
            .DecimalPlaces = 2
            .MinimumValue = FeedPAFCTMin
            .MaximumValue = FeedPAFCTMax
        End With

    End Sub
#End Region

#Region "Function..."
    ''' <summary>
    ''' For Each gives no position, so i counts items by hand and is returned at the first name
    ''' match. Searching "B" in groups named A, B, C, for example, checks index 0 and then returns
    ''' 1. When names repeat, the earliest index wins. An empty list skips the loop and falls
    ''' through to -1, while a Nothing GroupList throws when the loop starts. The name check uses VB
    ''' string equality under the module's Option Compare setting.
    ''' </summary>
    Public Function GetGroupIndexInList(DesiredGroupName As String, GroupList As List(Of clsCattleGroup)) As Integer
        Dim i As Integer = 0
        For Each group As clsCattleGroup In GroupList
            If group.GroupName = DesiredGroupName Then Return i
            i += 1
        Next
        ' -1 signals that no group has this name. Callers must test for it before using the result
        ' as an index, because GroupList(-1) would throw.
        Return -1
    End Function
#End Region

End Module
