Imports System.Math
Imports JALNENEX.Feedlot.mod_RegionalSettingsCode
''' <summary>
''' Works on its own clsCattleGroup built from the one passed in, and fills Profits,
''' BrkEvenSalePrice and BrkEvenPurchPrice over grids of key ingredient, purchase and sale prices
''' centred on the median values.
''' </summary>
Public Class clsProfitProjections

#Region "Constants"
'-----------------------------------define constants--------------------------------
    Const PURCHPRICEDEFNUMINCS As Integer = 5
    ''' <summary>
    ''' The price arrays hold five entries (indices 0 to 4), so each of these counts must stay at 5
    ''' or below, or CreatePriceArray writes past the end of its array.
    ''' </summary>
    Const SALEPRICEDEFNUMINCS As Integer = 5
    Const KEYINGREDPRICEDEFNUMINCS As Integer = 5
#End Region

#Region "Private Class Variables"
'------------------------------------------------------------------------------------

    ''' <summary> Group identifier used in the parent database. </summary>
    Private _GroupID As Long

    ''' <summary> The name of the cattle group. </summary>
    Private _GroupName As String

    ''' <summary> The arrival date of the cattle group. </summary>
    Private _GroupArrivalDate As Date

    ''' <summary>
    ''' The See <see cref="clsCattleGroup"/> object used as the basis for the profit projections.
    ''' </summary>
    Private _CattleGroup As clsCattleGroup

    ''' <summary> The Profit Projection ID. </summary>
    Private _ProfitProjID As Long

    ''' <summary>
    ''' The Profit Projection name assigned to this set of profit projections. This is a nickname for
    ''' the projection, and does not necessarily need to be the name of the cattle group to which it
    ''' applies.
    ''' </summary>
    Private _ProfitProjName As String

    ''' <summary> The date that these profit projections were made on. </summary>
    Private _ProfitProjDate As Date

    ''' <summary> Notes about these profit projections. </summary>
    Private _ProfitProjNotes As String

    ''' <summary>
    ''' The median feeder price to use in these profit projections, expressed on a per-cwt. Units of
    ''' $/cwt FOB.
    ''' </summary>
    Private _PurchPriceMedian As Single

    ''' <summary>
    ''' The increment by which prices should be increased/decreased when stepping through the feeder
    ''' cost price array when calculating profit projections. Units of $/cwt FOB.
    ''' </summary>
    Private _PurchPriceInc As Single

    ''' <summary>
    ''' The number of "increments" (not including the basis) that the feeder cost price array should
    ''' be expanded when calculating profit projections.
    ''' </summary>
    Private _PurchPriceNumIncs As Integer

    ''' <summary>
    ''' The median feeder sale price to use in these profit projections, expressed on a per-cwt.
    ''' Units of $/cwt FOB.
    ''' </summary>
    Private _SalePriceMedian As Single

    ''' <summary>
    ''' The increment by which prices should be increased/decreased when stepping through the feeder
    ''' sales price array when calculating profit projections. Units of $/cwt FOB.
    ''' </summary>
    Private _SalePriceInc As Single

    ''' <summary>
    ''' The number of "increments" (not including the basis) that the feeder sale price array should
    ''' be expanded when calculating profit projections.
    ''' </summary>
    Private _SalePriceNumIncs As Integer

    ''' <summary>
    ''' The See <see cref="clsFeed"/> object that is designated as the key feed ingredient to use in
    ''' these profit projections.
    ''' </summary>
    Private _KeyIngred As clsFeed


    ''' <summary>
    ''' The ProFeedID for the key ingredient.
    ''' </summary>
    Private _KeyIngredProFeedID As String

    ''' <summary>
    ''' The FeedID from the FeedLink database for the key ingredient.
    ''' </summary>
    Private _KeyIngredFLFeedID As Long

    ''' <summary>
    ''' The median key feed ingredient price to use in these profit projections, expressed on a
    ''' per-cwt. Units of $/cwt inclusive.
    ''' </summary>
    Private _KeyIngredPriceMedian As Single

    ''' <summary>
    ''' The increment by which prices should be increased/decreased when stepping through the key
    ''' feed ingredient price array when calculating profit projections. Units of $/cwt FOB.
    ''' </summary>
    Private _KeyIngredPriceInc As Single

    ''' <summary>
    ''' The number of "increments" (not including the basis) that the key feed ingredient price array
    ''' should be expanded when calculating profit projections.
    ''' </summary>
    Private _KeyIngredPriceNumIncs As Integer

    ''' <summary>
    ''' The array of feeder purchase prices used in the profit projections. Units of $/cwt FOB.
    ''' </summary>
    Public PurchPrices(4) As Single

    ''' <summary>
    ''' The array of feeder sale prices used in the profit projections. Units of $/cwt FOB.
    ''' </summary>
    Public SalePrices(4) As Single

    ''' <summary>
    ''' The array of key feed ingredient prices used in the profit projections.
    ''' </summary>
    Public KeyIngredPrices(4) As Single

    ''' <summary>
    ''' An array of the resulting profit projection values vs. both ProfitProjPurchPrice and
    ''' ProfitProjSalePrice, and mortality. Units of $ NI/head.
    ''' </summary>
    Public Profits(5, 5, 5) As Single

    ''' <summary>
    ''' An array of the calculated breakeven purchase prices based on the ProfitProjSalePrices array.
    ''' Units of $/cwt FOB.
    ''' </summary>
    Public BrkEvenPurchPrice(5, 5) As Single

    ''' <summary>
    ''' An array of the calculated breakeven purchase prices based on the ProfitProjPurchPrices
    ''' array. Units of $/cwt FOB.
    ''' </summary>
    Public BrkEvenSalePrice(5, 5) As Single

#End Region

#Region "Property Accessors"

    ''' <summary> Group identifier used in the parent database. </summary>
    Public Property GroupID() As Long
        Get
            Return _GroupID
        End Get
        Set(value As Long)
            _GroupID = value
        End Set
    End Property

    ''' <summary> The name of the cattle group. </summary>
    Public Property GroupName() As String
        Get
            Return _GroupName
        End Get
        Set(value As String)
            _GroupName = value
        End Set
    End Property

    ''' <summary> The arrival date of the cattle group. </summary>
    Public Property GroupArrivalDate() As Date
        Get
            Return _GroupArrivalDate
        End Get
        Set(value As Date)
            _GroupArrivalDate = value
        End Set
    End Property


    ''' <summary> The Profit Projection ID. </summary>
    Public Property ProfitProjID() As Long
        Get
            Return _ProfitProjID
        End Get
        Set(value As Long)
            _ProfitProjID = value
        End Set
    End Property

    ''' <summary>
    ''' The Profit Projection name assigned to this set of profit projections. This is a nickname for
    ''' the projection, and does not necessarily need to be the name of the cattle group to which it
    ''' applies.
    ''' </summary>
    Public Property ProfitProjName() As String
        Get
            Return _ProfitProjName
        End Get
        Set(value As String)
            _ProfitProjName = value
        End Set
    End Property

    ''' <summary> The date that these profit projections were made on. </summary>
    Public Property ProfitProjDate() As Date
        Get
            Return _ProfitProjDate
        End Get
        Set(value As Date)
            _ProfitProjDate = value
        End Set
    End Property

    ''' <summary> Notes about these profit projections. </summary>
    Public Property ProfitProjNotes() As String
        Get
            Return _ProfitProjNotes
        End Get
        Set(value As String)
            _ProfitProjNotes = value
        End Set
    End Property

    ''' <summary> Property accessor for the purchase price median. </summary>
    Public Property PurchPriceMedian() As Single
        Get
            Return _PurchPriceMedian
        End Get
        Set(value As Single)
            _PurchPriceMedian = value
        End Set
    End Property

    ''' <summary> Property accessor for the purchase price increment. </summary>
    Public Property PurchPriceInc() As Single
        Get
            Return _PurchPriceInc
        End Get
        Set(value As Single)
            _PurchPriceInc = value
        End Set
    End Property

    ''' <summary> Property accessor for the number of purchase price increments. </summary>
    Public Property PurchPriceNumIncs() As Integer
        Get
            Return _PurchPriceNumIncs
        End Get
        Set(value As Integer)
            _PurchPriceNumIncs = value
        End Set
    End Property

    ''' <summary> Property accessor for the sale price median. </summary>
    Public Property SalePriceMedian() As Single
        Get
            Return _SalePriceMedian
        End Get
        Set(value As Single)
            _SalePriceMedian = value
        End Set
    End Property

    ''' <summary> Property accessor for the sale price increment. </summary>
    Public Property SalePriceInc() As Single
        Get
            Return _SalePriceInc
        End Get
        Set(value As Single)
            _SalePriceInc = value
        End Set
    End Property

    ''' <summary> Property accessor for the number of sale price increments. </summary>
    Public Property SalePriceNumIncs() As Integer
        Get
            Return _SalePriceNumIncs
        End Get
        Set(value As Integer)
            _SalePriceNumIncs = value
        End Set
    End Property


    ''' <summary>
    ''' The See <see cref="clsFeed"/> object that is designated as the key feed ingredient to use in
    ''' these profit projections.
    ''' </summary>
    Public Property KeyIngred() As clsFeed
        Get
            Return _KeyIngred
        End Get
        Set(value As clsFeed)
            If Not IsNothing(value) Then
                _KeyIngred = New clsFeed(value)
            Else
                ' A Nothing value is replaced by a feed named from the "Empty Feed" resource, so
                ' after any assignment _KeyIngred is not Nothing. It is still Nothing until the
                ' property is first set; RunProfitProjections then leaves every period's prices alone.
                _KeyIngred = New clsFeed(RM.GetString("Empty Feed"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The ProFeedID for the key ingredient.
    ''' </summary>
    Public Property KeyIngredProFeedID() As String
        Get
            Return _KeyIngredProFeedID
        End Get
        Set(ByVal value As String)
            _KeyIngredProFeedID = value
        End Set
    End Property

    ''' <summary>
    ''' The FeedID from the FeedLink database for the key ingredient.
    ''' </summary>
    Public Property KeyIngredFLFeedID() As Long
        Get
            Return _KeyIngredFLFeedID
        End Get
        Set(ByVal value As Long)
            _KeyIngredFLFeedID = value
        End Set
    End Property

    ''' <summary> Property accessor for the key ingredient price median. </summary>
    Public Property KeyIngredPriceMedian() As Single
        Get
            Return _KeyIngredPriceMedian
        End Get
        Set(value As Single)
            _KeyIngredPriceMedian = value
        End Set
    End Property

    ''' <summary> Property accessor for the key ingredient price increment. </summary>
    Public Property KeyIngredPriceInc() As Single
        Get
            Return _KeyIngredPriceInc
        End Get
        Set(value As Single)
            _KeyIngredPriceInc = value
        End Set
    End Property

    ''' <summary> Property accessor for the number of key ingredient price increments. </summary>
    Public Property KeyIngredPriceNumIncs() As Integer
        Get
            Return _KeyIngredPriceNumIncs
        End Get
        Set(value As Integer)
            _KeyIngredPriceNumIncs = value
        End Set
    End Property

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Creates a new object
    ''' </summary>
    ''' <param name="CG">The <see cref="clsCattleGroup"/> object that the profit projections apply to.</param>
    ''' <param name="ProfitProjectionName">The name for the profit projection session.</param>
    ''' <param name="ProfitProjectionDate">The date of the profit projection session.</param>
    Public Sub New(CG As clsCattleGroup,
                   Optional ByVal ProfitProjectionName As String = "",
                   Optional ByVal ProfitProjectionDate As Date = #1/1/1900#)

        ' error checking...
        If IsNothing(CG) Then Return

        ' get data...
        _CattleGroup = New clsCattleGroup(CG, "")

        ' With no name given, the name is built from the cattle group's name.
        If ProfitProjectionName = "" Then
            _ProfitProjName = RM.GetString("Profit Projections for") & " " & _CattleGroup.GroupName
        Else
            _ProfitProjName = ProfitProjectionName
        End If

        ' 1/1/1900 is the default for "not supplied" and is replaced by the current date and time,
        ' so that exact date cannot be stored through this constructor.
        If ProfitProjectionDate = #1/1/1900# Then
            _ProfitProjDate = Now()
        Else
            _ProfitProjDate = ProfitProjectionDate
        End If

        ' These defaults are set only when CG is not Nothing. With a Nothing CG the early return
        ' leaves all three counts at 0 and _CattleGroup at Nothing.
        _KeyIngredPriceNumIncs = KEYINGREDPRICEDEFNUMINCS
        _PurchPriceNumIncs = PURCHPRICEDEFNUMINCS
        _SalePriceNumIncs = SALEPRICEDEFNUMINCS

    End Sub
#End Region


#Region "Methods"
    ''' <summary>
    ''' Runs the series of profit projections given the profit projection settings.
    ''' </summary>
    Public Sub RunProjections()

        ' create price arrays
        CreateAllPriceArrays()

        ' run series of profit projections
        RunProfitProjections()

    End Sub

    ''' <summary>
    ''' Creates all the feed ingredient price arrays required for further work.
    ''' </summary>
    Public Sub CreateAllPriceArrays()
        ' create the price arrays...
        CreatePriceArray(PurchPrices, _PurchPriceMedian, _PurchPriceInc, _PurchPriceNumIncs)
        ' Each array is rebuilt from its current median, increment and count, so set those
        ' properties before calling this.
        CreatePriceArray(SalePrices, _SalePriceMedian, _SalePriceInc, _SalePriceNumIncs)
        CreatePriceArray(KeyIngredPrices, _KeyIngredPriceMedian, _KeyIngredPriceInc, _KeyIngredPriceNumIncs)
    End Sub

    ''' <summary>
    ''' Creates a new feed ingredient price array given the current price, price increment and
    ''' number of increments inputs.
    ''' </summary>
    Public Sub CreatePriceArray(ByRef PriceArray() As Single,
                                ByVal MedianPrice As Single,
                                ByVal PriceIncrement As Single,
                                ByVal NumIncrements As Integer)

        Dim i As Integer, initialPrice As Single
        ' The first price sits (N - 1) / 2 increments below the median, so the median lands in the
        ' centre. For example, median 100, increment 2 and N 5 give 96, 98, 100, 102, 104. With an
        ' even N the median falls between two entries: N 4 gives 97, 99, 101, 103.
        initialPrice = MedianPrice - (CDbl(NumIncrements - 1) / 2) * PriceIncrement
        Dim newprice As Single = initialPrice

        ' Only the first NumIncrements entries are written. With 0 nothing is written and the old
        ' values stay. PriceArray must hold at least NumIncrements entries.
        For i = 0 To NumIncrements - 1
            PriceArray(i) = newprice
            ' Prices are built by repeated Single addition, so later entries can carry small
            ' rounding error.
            newprice += PriceIncrement
        Next

    End Sub

    ''' <summary>
    ''' Runs the series of profit projections using defined price arrays. Assigns the feed ingredient
    ''' prices to the object, then recalculates financials to determine sort events. At the end of
    ''' the loop, the feed ingredient prices are restored to original values.
    ''' </summary>
    Public Sub RunProfitProjections()
        ' Reads PurchPrices, SalePrices and KeyIngredPrices as they stand, so CreateAllPriceArrays
        ' must run first. RunProjections does this.
        Dim j As Integer, k As Integer, i As Integer                   ' loop counters

        'create temporary storage variables
        Dim orig_purchprice As Single = _CattleGroup.PurchasePrice
        ' These three values are saved here and put back at the end, because the loops overwrite
        ' them on the shared _CattleGroup.
        Dim orig_salepercentchoice As Single = _CattleGroup.SalePercentChoice
        Dim orig_salechoiceprice As Single = _CattleGroup.SaleChoicePrice

        ' Held at 100 for all runs, so that only SaleChoicePrice is varied across the sale price
        ' grid.
        _CattleGroup.SalePercentChoice = 100

        ' The loop bounds are count - 1, so a count of 0 skips that dimension and leaves its
        ' results untouched.
        Dim ingreds As Integer = _KeyIngredPriceNumIncs - 1
        Dim purch_prices As Integer = _PurchPriceNumIncs - 1
        Dim sale_prices As Integer = _SalePriceNumIncs - 1
        For k = 0 To ingreds
            For Each PDPeriod As clsPeriods In _CattleGroup.Periods
                ' Only periods whose recipe contains the key ingredient get the trial price. Other
                ' periods keep their own prices.
                If Not IsNothing(_KeyIngred) AndAlso Not IsNothing(PDPeriod.PeriodRecipe(_KeyIngred.ID)) Then
                    PDPeriod.PeriodRecipe(_KeyIngred.ID).WorkingPrice = KeyIngredPrices(k)
                End If
            Next PDPeriod
            For i = 0 To purch_prices
                ' The arrays hold prices in the cattle group's own units, so they are given as
                ' they are.
                _CattleGroup.PurchasePrice = PurchPrices(i)
                ' This is set once per (ingredient, purchase) pair before the sale loop, because
                ' it depends on the purchase and ingredient prices but not on the sale price. It
                ' is stored as BrkEvenSalePrice(k, i).
                BrkEvenSalePrice(k, i) = _CattleGroup.CalcBreakevenAvgSalesPrice
                For j = 0 To sale_prices
                    _CattleGroup.SaleChoicePrice = SalePrices(j)
                    ' Stored as Profits(ingredient index, purchase index, sale index).
                    Profits(k, i, j) = _CattleGroup.CalcNetIncomePerHeadSold
                Next j
            Next i
            ' Runs after the purchase loop, so PurchasePrice is left at the last purchase price
            ' while this runs. Results are stored as BrkEvenPurchPrice(ingredient index, sale
            ' index).
            For j = 0 To sale_prices
                _CattleGroup.SaleChoicePrice = SalePrices(j)
                BrkEvenPurchPrice(k, j) = _CattleGroup.CalcBreakevenPurchPrice
            Next j

        Next k

        ' Only the purchase and sale settings are restored. The key ingredient working prices keep
        ' the last KeyIngredPrices value set in the loop.
        _CattleGroup.PurchasePrice = orig_purchprice
        _CattleGroup.SalePercentChoice = orig_salepercentchoice
        _CattleGroup.SaleChoicePrice = orig_salechoiceprice

    End Sub

#End Region

End Class
