Imports System.Math
''' <summary>
''' Holds one cattle group: header data, economic inputs copied from its template, and an ordered
''' list of periods. Most Calc properties are recomputed from the periods on each read and also kept
''' in a backing field. Those with setters hold values filled by PerformSummaryCalcs or by callers,
''' and read as zero until then.
''' </summary>
Public Class clsCattleGroup
    Dim DefaultDate As New Date(1900, 1, 1) 'a vb placed date to compare to when checking if user inputs are invalid

#Region "Public Properties"
    'GROUP HEADER DATA
    Private _GroupID As Long
    Public Property GroupID() As Long
        Get
            Return _GroupID
        End Get
        Set(ByVal value As Long)
            _GroupID = value
        End Set
    End Property
    Private _GroupName As String
    Public Property GroupName() As String
        Get
            Return _GroupName
        End Get
        Set(ByVal value As String)
            _GroupName = value
        End Set
    End Property
    Private _GroupArrivalDate As Date
    Public Property GroupArrivalDate() As Date
        Get
            Return _GroupArrivalDate
        End Get
        Set(ByVal value As Date)
            _GroupArrivalDate = value
        End Set
    End Property
    Private _ParentGroupID As Long
    Public Property ParentGroupID() As Long
        Get
            Return _ParentGroupID
        End Get
        Set(ByVal value As Long)
            _ParentGroupID = value
        End Set
    End Property
    Private _ParentGroupName As String
    Public Property ParentGroupName() As String
        Get
            Return _ParentGroupName
        End Get
        Set(ByVal value As String)
            _ParentGroupName = value
        End Set
    End Property
    Private _ParentGroupArrivalDate As Date
    Public Property ParentGroupArrivalDate() As Date
        Get
            Return _ParentGroupArrivalDate
        End Get
        Set(ByVal value As Date)
            _ParentGroupArrivalDate = value
        End Set
    End Property
    Private _EconID As Long
    Public Property EconID() As Long
        Get
            Return _EconID
        End Get
        Set(ByVal value As Long)
            _EconID = value
        End Set
    End Property
    Private _EconName As String
    Public Property EconName() As String
        Get
            Return _EconName
        End Get
        Set(ByVal value As String)
            _EconName = value
        End Set
    End Property
    Private _EconDate As Date
    Public Property EconDate() As Date
        Get
            Return _EconDate
        End Get
        Set(ByVal value As Date)
            _EconDate = value
        End Set
    End Property
    Private _EnvName As String
    Public Property EnvName() As String
        Get
            Return _EnvName
        End Get
        Set(ByVal value As String)
            _EnvName = value
        End Set
    End Property
    Private _LastUpdateDate As Date
    Public Property LastUpdateDate() As Date
        Get
            Return _LastUpdateDate
        End Get
        Set(ByVal value As Date)
            _LastUpdateDate = value
        End Set
    End Property
    Private _Notes As String
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property


    'CATTLE GROUP CONTAINS TWO IMPORTANT CLASSES:
    '1. PERIODS- array of classes, containing period-specific information
    '2. ECONOMICS- per head, carried thorughout whole cattle group

    'PERIODS - an array with period; put together with period-specific informaiton assigned to each period
    'A group must have at leaste one period to calculate
    Private _Periods As List(Of clsPeriods)
    ''' <summary>
    ''' Several properties read First or Last or index the last period. Setting Nothing here makes
    ''' most Calc properties throw.
    ''' </summary>
    Public Property Periods() As List(Of clsPeriods)
        Get
            Return _Periods
        End Get
        Set(ByVal value As List(Of clsPeriods))
            _Periods = value
        End Set
    End Property

    'ECONOMICS Template from form_Economics
    '*NOW SAVED USING THE DATABASE IN MODDBFUNCTIONS
    '*STILL UPDATES THE ECONOMICS IN THE CALC FUNCTIONS
    Private _Economics As clsEconomics
    Public Property Economics() As clsEconomics
        Get
            Return _Economics
        End Get
        Set(ByVal value As clsEconomics)
            _Economics = value
            ' Template values are copied into the group's own fields. Later edits to those fields
            ' do not reach the template until CreateEconTemplateFromFields copies them back.
            ' Assigning Nothing throws here, after _Economics has already been replaced.
            _EconID = value.EconID
            _EconName = value.EconName
            _EconDate = value.EconDate
            _PurchasePrice = value.PurchasePrice
            _YardageFee = value.YardageFee
            _InterestOnAnimals = value.InterestOnAnimals
            _InterestOnFeed = value.InterestOnFeed
            _TruckingInFee = value.TruckingInFee
            _ProcessingInFee = value.ProcessingInFee
            _NumImplants = value.NumImplants
            _ImplantCost = value.ImplantCost
            _BetaAgonistUsed = value.BetaAgonistUsed
            _SalePercentChoice = value.SalePercentChoice
            _SaleSelectPrice = value.SaleSelectPrice
            _SaleChoicePrice = value.SaleChoicePrice
            _TruckingOutFee = value.TruckingOutFee
            _SalesFee = value.SalesFee
        End Set
    End Property


    'GROUP ECONOMIC FIELDS set here to simplify accesible references. 
    'IF THE USER INPUTS ARE NOTHING, SET THESE VALUES = 0, OR 1 FOR PurchaseInWeight
    'INITIALLY, INPUTS ARE SET TO THE GROUPS ECON TEMPLATE, BUT COULD THEN BE CHANGED BY USER
    'PurchaseDate MUST EQUAL ARRIVAL DATE OF PARENT GROUP (OR PARENT CATTLE GROUP IF NOT A TRANSFER GRP)
    Private _PurchaseDate As Date
    Public Property PurchaseDate() As Date
        Get
            ' The arrival date stands in only when the field holds DefaultDate. A field never
            ' assigned holds Date.MinValue and is returned as is.
            If _PurchaseDate = DefaultDate Then
                Return _GroupArrivalDate
            Else
                Return _PurchaseDate
            End If
        End Get
        Set(ByVal value As Date)
            _PurchaseDate = value
        End Set
    End Property
    Private _PurchasePrice As Single
    Public Property PurchasePrice() As Single
        Get
            Return _PurchasePrice

        End Get
        Set(ByVal value As Single)
            _PurchasePrice = value
        End Set
    End Property
    Private _YardageFee As Single
    Public Property YardageFee() As Single
        Get
            Return _YardageFee
        End Get
        Set(ByVal value As Single)
            _YardageFee = value
        End Set
    End Property
    Private _InterestOnAnimals As Single
    Public Property InterestOnAnimals() As Single
        Get
            Return _InterestOnAnimals
        End Get
        Set(ByVal value As Single)
            _InterestOnAnimals = value
        End Set
    End Property
    Private _InterestOnFeed As Single
    Public Property InterestOnFeed() As Single
        Get
            Return _InterestOnFeed
        End Get
        Set(ByVal value As Single)
            _InterestOnFeed = value
        End Set
    End Property
    Private _TruckingInFee As Single
    Public Property TruckingInFee() As Single
        Get
            Return _TruckingInFee
        End Get
        Set(ByVal value As Single)
            _TruckingInFee = value
        End Set
    End Property
    Private _ProcessingInFee As Single
    Public Property ProcessingInFee() As Single
        Get
            Return _ProcessingInFee
        End Get
        Set(ByVal value As Single)
            _ProcessingInFee = value
        End Set
    End Property
    Private _NumImplants As Integer
    Public Property NumImplants() As Integer
        Get
            Return _NumImplants
        End Get
        Set(ByVal value As Integer)
            _NumImplants = value
        End Set
    End Property
    Private _ImplantCost As Single
    Public Property ImplantCost() As Single
        Get
            Return _ImplantCost
        End Get
        Set(ByVal value As Single)
            _ImplantCost = value
        End Set
    End Property
    Private _BetaAgonistUsed As Boolean
    Public Property BetaAgonistUsed() As Boolean
        Get
            Return _BetaAgonistUsed
        End Get
        Set(ByVal value As Boolean)
            _BetaAgonistUsed = value
        End Set
    End Property
    Private _SalePercentChoice As Single
    Public Property SalePercentChoice() As Single
        Get
            Return _SalePercentChoice
        End Get
        Set(ByVal value As Single)
            _SalePercentChoice = value
        End Set
    End Property
    Private _SaleSelectPrice As Single
    Public Property SaleSelectPrice() As Single
        Get
            Return _SaleSelectPrice
        End Get
        Set(ByVal value As Single)
            _SaleSelectPrice = value
        End Set
    End Property
    Private _SaleChoicePrice As Single
    Public Property SaleChoicePrice() As Single
        Get
            Return _SaleChoicePrice
        End Get
        Set(ByVal value As Single)
            _SaleChoicePrice = value
        End Set
    End Property
    Private _TruckingOutFee As Single
    Public Property TruckingOutFee() As Single
        Get
            Return _TruckingOutFee
        End Get
        Set(ByVal value As Single)
            _TruckingOutFee = value
        End Set
    End Property
    Private _SalesFee As Single
    Public Property SalesFee() As Single
        Get
            Return _SalesFee
        End Get
        Set(ByVal value As Single)
            _SalesFee = value
        End Set
    End Property
    Private _NumAnimalsPurchased As Long
    Public Property NumAnimalsPurchased() As Long
        Get
            Return _NumAnimalsPurchased

        End Get
        Set(ByVal value As Long)
            _NumAnimalsPurchased = value
        End Set
    End Property
    Private _PurchaseInWeight As Single
    Public Property PurchaseInWeight() As Single
        Get

            Return _PurchaseInWeight
        End Get
        Set(ByVal value As Single)
            _PurchaseInWeight = value
        End Set
    End Property
    Private _PurchaseInBCS9 As Single
    Public Property PurchaseInBCS9() As Single
        Get
            Return _PurchaseInBCS9
        End Get
        Set(ByVal value As Single)
            _PurchaseInBCS9 = value
        End Set
    End Property
    Private _PurchaseInShrink As Single
    Public Property PurchaseInShrink() As Single
        Get
            Return _PurchaseInShrink
        End Get
        Set(ByVal value As Single)
            _PurchaseInShrink = value
        End Set
    End Property
    Private _SaleOutWeight As Single
    Public Property SaleOutWeight() As Single
        Get
            Return _SaleOutWeight
        End Get
        Set(ByVal value As Single)
            _SaleOutWeight = value
        End Set
    End Property
    Private _SaleOutBCS9 As Single
    Public Property SaleOutBCS9() As Single
        Get
            Return _SaleOutBCS9
        End Get
        Set(ByVal value As Single)
            _SaleOutBCS9 = value
        End Set
    End Property
    Private _SaleOutShrink As Single
    Public Property SaleOutShrink() As Single
        Get
            Return _SaleOutShrink
        End Get
        Set(ByVal value As Single)
            _SaleOutShrink = value
        End Set
    End Property
    Private _Sex As String
    Public Property Sex() As String
        Get
            Return _Sex
        End Get
        Set(ByVal value As String)
            _Sex = value
        End Set
    End Property
    Private _FrameSize As String
    Public Property FrameSize() As String
        Get
            Return _FrameSize
        End Get
        Set(ByVal value As String)
            _FrameSize = value
        End Set
    End Property
    Private _BreedType As String
    Public Property BreedType() As String
        Get
            Return _BreedType
        End Get
        Set(ByVal value As String)
            _BreedType = value
        End Set
    End Property
    Private _PurchaseInAgeDays As Integer
    Public Property PurchaseInAgeDays() As Integer
        Get
            Return _PurchaseInAgeDays
        End Get
        Set(ByVal value As Integer)
            _PurchaseInAgeDays = value
        End Set
    End Property
    Private _AdjustDMI As Boolean
    Public Property AdjustDMI() As Boolean
        Get
            Return _AdjustDMI
        End Get
        Set(ByVal value As Boolean)
            _AdjustDMI = value
        End Set
    End Property
    Private _JALNENEXIntakeBiasAdjust As Boolean
    Public Property JALNENEXIntakeBiasAdjust() As Boolean
        Get
            Return _JALNENEXIntakeBiasAdjust
        End Get
        Set(ByVal value As Boolean)
            _JALNENEXIntakeBiasAdjust = value
        End Set
    End Property
    Private _AutoAdjustDMIEnv As Boolean
    Public Property AutoAdjustDMIEnv() As Boolean
        Get
            Return _AutoAdjustDMIEnv
        End Get
        Set(ByVal value As Boolean)
            _AutoAdjustDMIEnv = value
        End Set
    End Property
    Private _AdjustMaintenance As Boolean
    Public Property AdjustMaintenance() As Boolean
        Get
            Return _AdjustMaintenance
        End Get
        Set(ByVal value As Boolean)
            _AdjustMaintenance = value
        End Set
    End Property
    Private _AutoAdjustMaint As Boolean
    Public Property AutoAdjustMaint() As Boolean
        Get
            Return _AutoAdjustMaint
        End Get
        Set(ByVal value As Boolean)
            _AutoAdjustMaint = value
        End Set
    End Property
    Private _GroupClosed As Boolean
    Public Property GroupClosed() As Boolean
        Get
            Return _GroupClosed
        End Get
        Set(ByVal value As Boolean)
            _GroupClosed = value
        End Set
    End Property
    Private _SaleDate As Date
    Public Property SaleDate() As Date
        Get
            Return _SaleDate
        End Get
        Set(ByVal value As Date)
            _SaleDate = value
        End Set
    End Property
    Private _NumAnimalsSold As Long
    Public Property NumAnimalsSold() As Long
        Get
            Return _NumAnimalsSold
        End Get
        Set(ByVal value As Long)
            _NumAnimalsSold = value
        End Set
    End Property

    Private _NumAnimalsDied As Long
    Public Property NumAnimalsDied() As Long
        Get
            Return _NumAnimalsDied
        End Get
        Set(ByVal value As Long)
            _NumAnimalsDied = value
        End Set
    End Property
    Private _NumAnimalsRefed As Long
    Public Property NumAnimalsRefed() As Long
        Get
            Return _NumAnimalsRefed
        End Get
        Set(ByVal value As Long)
            _NumAnimalsRefed = value
        End Set
    End Property
    Private _TotalPurchasePrice As Single
    Public Property TotalPurchasePrice() As Single
        Get
            Return _TotalPurchasePrice
        End Get
        Set(ByVal value As Single)
            _TotalPurchasePrice = value
        End Set
    End Property
    Private _TotalSalePrice As Single
    Public Property TotalSalePrice() As Single
        Get
            Return _TotalSalePrice
        End Get
        Set(ByVal value As Single)
            _TotalSalePrice = value
        End Set
    End Property
    Private _TotalFeedCost As Single
    Public Property TotalFeedCost() As Single
        Get
            Return _TotalFeedCost
        End Get
        Set(ByVal value As Single)
            _TotalFeedCost = value
        End Set
    End Property
    Private _TotalYardage As Single
    Public Property TotalYardage() As Single
        Get
            Return _TotalYardage
        End Get
        Set(ByVal value As Single)
            _TotalYardage = value
        End Set
    End Property
    Private _TotalIntOnAnimals As Single
    Public Property TotalIntOnAnimals() As Single
        Get
            Return _TotalIntOnAnimals
        End Get
        Set(ByVal value As Single)
            _TotalIntOnAnimals = value
        End Set
    End Property
    Private _TotalIntOnFeed As Single
    Public Property TotalIntOnFeed() As Single
        Get
            Return _TotalIntOnFeed
        End Get
        Set(ByVal value As Single)
            _TotalIntOnFeed = value
        End Set
    End Property
    Private _TotalSalesCost As Single
    Public Property TotalSalesCost() As Single
        Get
            Return _TotalSalesCost
        End Get
        Set(ByVal value As Single)
            _TotalSalesCost = value
        End Set
    End Property
    Private _TotalCost As Single
    Public Property TotalCost() As Single
        Get
            Return _TotalCost
        End Get
        Set(ByVal value As Single)
            _TotalCost = value
        End Set
    End Property
    Private _NetIncomePerHeadSold As Single
    Public Property NetIncomePerHeadSold() As Single
        Get
            Return _NetIncomePerHeadSold
        End Get
        Set(ByVal value As Single)
            _NetIncomePerHeadSold = value
        End Set
    End Property
    Private _NetIncome As Single
    Public Property NetIncome() As Single
        Get
            Return _NetIncome
        End Get
        Set(ByVal value As Single)
            _NetIncome = value
        End Set
    End Property
    Private _GroupAvgNEm As Single
    Public Property GroupAvgNEm() As Single
        Get
            Return _GroupAvgNEm
        End Get
        Set(ByVal value As Single)
            _GroupAvgNEm = value
        End Set
    End Property
    Private _GroupAvgNEg As Single
    Public Property GroupAvgNEg() As Single
        Get
            Return _GroupAvgNEg
        End Get
        Set(ByVal value As Single)
            _GroupAvgNEg = value
        End Set
    End Property

    'CALCULATED VARIABLES for the cattle group, either a single value for the entire Group or an Array[Period] of values
    'INITIALIZED/CALCULATED in Form_...in LoadForm (OpenGroup-LoadForm), substituteIndicators ('iif' - see form), calcs on Form_(Reports)'

    'TOTAL DAYS IN GROUP (excluding the first day of the first Period in Accounting Mode) -OVERALL ADG
    Private _CalcTtlDaysInPeriods As Integer
    Public ReadOnly Property CalcTtlDaysInPeriods() As Integer

        Get
            Dim i As Integer = 0
            ' Recomputed on every read. It throws if Periods was set to Nothing, although the
            ' constructors always create a list.
            For Each Prd As clsPeriods In _Periods
                i += Prd.PeriodDays
            Next
            _CalcTtlDaysInPeriods = i
            Return _CalcTtlDaysInPeriods
        End Get
    End Property

    'TOTAL DAYS IN GROUP (from Arrival to Depart) - OVERALL DATA
    Private _CalcTtlDaysPurchaseToSale As Integer
    Public ReadOnly Property CalcTtlDaysPurchaseToSale() As Integer
        Get
            ' Counts both end days, so a purchase and sale on the same day give 1. It reads the
            ' field directly, so the arrival-date fallback of PurchaseDate does not apply here.
            _CalcTtlDaysPurchaseToSale = DateDiff(DateInterval.Day, _PurchaseDate, _SaleDate) + 1
            Return _CalcTtlDaysPurchaseToSale
        End Get
    End Property

    'TOTAL DAYS IN GROUP to reach Target Finished Weight - FIELD DATA from form_FinishingWeight
    Private _CalcTtlDaysToDesiredWeight As Integer
    Public Property CalcTtlDaysToDesiredWeight() As Integer
        Get
            Return _CalcTtlDaysToDesiredWeight
        End Get
        Set(ByVal value As Integer)
            _CalcTtlDaysToDesiredWeight = value
        End Set
    End Property
    'PurchaseInAgeDays plus TtlDaysToDesiredWeight
    Private _CalcAgeAtDesiredWeight As Integer
    Public Property CalcAgeAtDesiredWeight() As Integer
        Get
            Return _CalcAgeAtDesiredWeight
        End Get
        Set(ByVal value As Integer)
            _CalcAgeAtDesiredWeight = value
        End Set
    End Property
    Private _CalcPeriodIndexOfDesiredWeight As Integer
    Public Property CalcPeriodIndexOfDesiredWeight() As Integer
        Get
            Return _CalcPeriodIndexOfDesiredWeight
        End Get
        Set(ByVal value As Integer)
            _CalcPeriodIndexOfDesiredWeight = value
        End Set
    End Property
    Private _CalcDateOfDesiredWeight As Date
    Public Property CalcDateOfDesiredWeight() As Date
        Get
            Return _CalcDateOfDesiredWeight
        End Get
        Set(ByVal value As Date)
            _CalcDateOfDesiredWeight = value
        End Set
    End Property

    'TOTAL NUMBER OF ANIMALS DIED in GROUP - OVERALL DATA
    Private _CalcTtlNumAnimalsDied As Long
    Public ReadOnly Property CalcTtlNumAnimalsDied() As Long
        Get
            If _Periods.Count > 0 Then
                ' Deaths are the drop in head count from the first period's start to the last
                ' period's end, not NumAnimalsDied. With no periods the result is 0.
                _CalcTtlNumAnimalsDied = _Periods.First.PeriodStartNumAnimals - _Periods.Last.PeriodEndNumAnimals
            Else
                _CalcTtlNumAnimalsDied = 0
            End If
            Return _CalcTtlNumAnimalsDied
        End Get
    End Property

    'TOTAL PURCHASE PRICE per hd - OVERALL DATA, since it does not change
    Private _CalcTtlPurchasePricePerHd As Single
    Public ReadOnly Property CalcTtlPurchasePricePerHd() As Single
        Get
            ' Price is per 100 weight units of unshrunk purchase weight. Example: 292.94 at 150
            ' gives 439.41 per head.
            _CalcTtlPurchasePricePerHd = (CalcPurchaseWeight / 100) * _PurchasePrice
            Return _CalcTtlPurchasePricePerHd
        End Get
    End Property

    'TOTAL PURCHASE PRICE - OVERALL DATA
    Private _CalcTtlPurchasePrice As Single
    Public ReadOnly Property CalcTtlPurchasePrice() As Single
        Get
            ' Same as the per-head price times the head bought. Example: 100 head at 439.41 give
            ' 43,941.
            _CalcTtlPurchasePrice = _NumAnimalsPurchased * CalcPurchaseWeight / 100 * _PurchasePrice
            Return _CalcTtlPurchasePrice
        End Get
    End Property

    'TOTAL TRUCKING IN FEE per hd, used only for reports
    Private _CalcTtlTruckingInFee As Single
    Public ReadOnly Property CalcTtlTruckingInFee() As Single
        Get
            _CalcTtlTruckingInFee = _NumAnimalsPurchased * _TruckingInFee
            Return _CalcTtlTruckingInFee
        End Get
    End Property

    'TOTAL PROCESSING CHARGE FEE - OVERALL DATA
    Private _CalcTtlProcessingInFee As Single
    Public ReadOnly Property CalcTtlProcessingInFee() As Single
        Get
            _CalcTtlProcessingInFee = _NumAnimalsPurchased * _ProcessingInFee
            Return _CalcTtlProcessingInFee
        End Get
    End Property

    'TOTAL PROCESSING INcost per hd - OVERALL DATA, used for graphs
    Private _CalcTtlProcessingInFeePerHd As Single
    Public Property CalcTtlProcessingInFeePerHd() As Single
        Get
            Return _CalcTtlProcessingInFeePerHd
        End Get
        Set(ByVal value As Single)
            _CalcTtlProcessingInFeePerHd = value
        End Set
    End Property

    'TOTAL IMPLANT COST - OVERALL DATA
    Private _CalcTtlImplantCost As Single
    Public ReadOnly Property CalcTtlImplantCost() As Single
        Get
            _CalcTtlImplantCost = _NumAnimalsPurchased * _NumImplants * _ImplantCost
            Return _CalcTtlImplantCost
        End Get
    End Property
    'TOTAL IMPLANT COST per hd, used for graphs
    Private _CalcTtlImplantCostPerHd As Single
    Public Property CalcTtlImplantCostPerHd() As Single
        Get
            Return _CalcTtlImplantCostPerHd
        End Get
        Set(ByVal value As Single)
            _CalcTtlImplantCostPerHd = value
        End Set
    End Property

    'NUMBER OF ANIMALS SOLD BY CHOICE/SELECT - OVERALL DATA
    Public ReadOnly Property CalcNumAnimalsSold() As Long
        Get
            ' A sold count of zero or less falls back to the head left at the end of the last
            ' period, or 0 with no periods.
            If _NumAnimalsSold <= 0 Then
                If _Periods.Count > 0 Then
                    Return _Periods.Last.PeriodEndNumAnimals
                Else
                    Return 0
                End If
            Else
                Return _NumAnimalsSold
            End If
        End Get
    End Property
    Public ReadOnly Property CalcNumAnimalsSoldChoice() As Single
        Get
            ' Fractional head are kept. Example: 98 head at 60 percent choice give 58.8.
            Return CalcNumAnimalsSold * _SalePercentChoice / 100
        End Get
    End Property
    Public ReadOnly Property CalcNumAnimalsSoldSelect() As Single
        Get
            Return CalcNumAnimalsSold * (1 - (_SalePercentChoice / 100))
        End Get
    End Property

    'TOTAL SALE PRICE - OVERALL DATA
    Private _CalcTtlSalePrice As Single
    Public ReadOnly Property CalcTtlSalePrice() As Single
        Get
            _CalcTtlSalePrice = CalcNumAnimalsSold * CalcTtlSalePricePerHd
            Return _CalcTtlSalePrice
        End Get
    End Property

    'TOTAL SALE PRICE per hd - FIELD DATA
    Private _CalcTtlSalePricePerHd As Single
    Public ReadOnly Property CalcTtlSalePricePerHd() As Single
        Get
            ' Shrunk out weight times a price per weight unit, blended by the choice share; sale
            ' prices are per 100 units. Example: 60 percent choice at 120 and select at 110 blend
            ' to 1.16 per unit, and a shrunk weight of 422.3 gives 489.87 per head.
            _CalcTtlSalePricePerHd = (CalcShrunkOutWeight * ((_SalePercentChoice / 100) * (_SaleChoicePrice / 100) + (1 - (_SalePercentChoice / 100)) * (_SaleSelectPrice / 100)))

            Return _CalcTtlSalePricePerHd
        End Get
    End Property

    'TOTAL FEED COST
    Private _CalcTtlFeedCost As Single
    Public ReadOnly Property CalcTtlFeedCost() As Single
        Get
            Dim FdCost As Single
            _CalcTtlFeedCost = 0
            For Each Prd As clsPeriods In _Periods
                ' A period whose cost throws, such as one without a recipe, adds nothing, and the
                ' remaining periods are still summed.
                Try
                    ' Cost is head at period start times days times the recipe's daily cost at the
                    ' used DMI, so deaths within a period do not reduce it.
                    FdCost = (Prd.PeriodStartNumAnimals * Prd.PeriodDays) * Prd.PeriodRecipe.TotalCost(Prd.PeriodUsedDMI)
                    _CalcTtlFeedCost += FdCost
                Catch ex As Exception

                End Try
            Next
            Return _CalcTtlFeedCost
        End Get
    End Property

    'TOTAL FEED COST per hd
    Private _CalcTtlFeedCostPerHd As Single
    Public Property CalcTtlFeedCostPerHd() As Single
        Get

            Return _CalcTtlFeedCostPerHd
        End Get
        Set(ByVal value As Single)
            _CalcTtlFeedCostPerHd = value
        End Set

    End Property
    Private _CalcTtlFeedCostPerKgAsFed As Single
    Public ReadOnly Property CalcTtlFeedCostPerKgAsFed() As Single
        Get
            Dim TtlIntakePerGrpAsFed As Single = CalcTtlIntakePerGrpAsFed
            ' CalcTtlIntakePerGrpAsFed is filled only by PerformSummaryCalcs. Before that it is 0,
            ' and so is this cost.
            If TtlIntakePerGrpAsFed > 0 Then
                _CalcTtlFeedCostPerKgAsFed = CalcTtlFeedCost / TtlIntakePerGrpAsFed
            Else
                _CalcTtlFeedCostPerKgAsFed = 0
            End If
            Return _CalcTtlFeedCostPerKgAsFed
        End Get
    End Property

    'PERIOD STARTING WEIGHT/FIRST PERIOD INWEIGHT - OVERALL DATA - Used in solely in modProjectionFunctions(DMI's)
    Private _CalcFirstPeriodInWeight As Single
    Public ReadOnly Property CalcFirstPeriodInWeight() As Single

        Get
            Try
                ' First throws on an empty list, so 1 is returned instead. The last out weight
                ' does the same, so total gain is then 0.
                _CalcFirstPeriodInWeight = _Periods.First.PeriodInWeight
                Return _CalcFirstPeriodInWeight
            Catch ex As Exception
                _CalcFirstPeriodInWeight = 1
                Return _CalcFirstPeriodInWeight
            End Try
        End Get
    End Property

    'GROUPS END WEIGHT/LAST PERIOD OUTWEIGHT - OVERALL DATA - Used in solely in modProjectionFunctions(DMI's)
    Private _CalcLastPeriodOutWeight As Single
    Public ReadOnly Property CalcLastPeriodOutWeight() As Single

        Get
            Try
                _CalcLastPeriodOutWeight = _Periods.Last.PeriodOutWeight
                Return _CalcLastPeriodOutWeight
            Catch ex As Exception
                _CalcLastPeriodOutWeight = 1
                Return _CalcLastPeriodOutWeight
            End Try
        End Get
    End Property

    'TOTAL GAIN - OVERALL DATA
    Private _CalcTtlGain As Single
    Public ReadOnly Property CalcTtlGain() As Single
        Get
            ' Per-head gain from the first in weight to the last out weight. The ADG below divides
            ' it by the days summed over all periods.
            _CalcTtlGain = CalcLastPeriodOutWeight - CalcFirstPeriodInWeight
            Return _CalcTtlGain
        End Get
    End Property


    'OVERALL ADG - OVERALL DATA
    Private _CalcOverallADG As Single
    Public ReadOnly Property CalcOverallADG() As Single
        Get
            Dim TtlDays As Integer = CalcTtlDaysInPeriods
            If TtlDays > 0 Then
                _CalcOverallADG = CalcTtlGain / TtlDays
            Else
                _CalcOverallADG = 0
            End If
            Return _CalcOverallADG
        End Get
    End Property

    'AVG TOTAL DMI FOR GROUP - EX Historical card: AvgDMI when D_PeriodID="Overall" - OVERALL DATA
    Private _CalcOverallDMI As Single
    Public ReadOnly Property CalcOverallDMI() As Single
        Get
            'When Projecting-> calculated from UsedADG (set to Target DMIs by form) x PeriodDays(fixed) at it's Period Start Weight (fixed)
            'When Accounting-> calculated from InputtedHistoricalDMMI for PeriodDays
            Dim temp As Single = 0
            For Each Prd As clsPeriods In _Periods
                ' Reading this property sets every period's ProgramMode to the group's mode as a
                ' side effect.
                Prd.ProgramMode = ProgramMode
                temp += Prd.PeriodUsedDMI * Prd.PeriodDays
            Next
            If CalcTtlDaysInPeriods > 0 Then
                ' Day-weighted mean of used DMI. Example: 8 for 60 days and 10 for 90 days give
                ' (480 + 900) / 150 = 9.2.
                _CalcOverallDMI = temp / CalcTtlDaysInPeriods
            Else
                _CalcOverallDMI = 0
            End If
            Return _CalcOverallDMI
        End Get
    End Property

    'TOTAL INTAKE PER HEAD DM
    Private _CalcTtlIntakePerHdDM As Single
    Public Property CalcTtlIntakePerHdDM() As Single
        Get
            Return _CalcTtlIntakePerHdDM
        End Get
        Set(ByVal value As Single)
            _CalcTtlIntakePerHdDM = value
        End Set
    End Property
    Private _CalcTtlIntakePerGrpDM As Single
    Public Property CalcTtlIntakePerGrpDM() As Single
        Get
            Return _CalcTtlIntakePerGrpDM
        End Get
        Set(ByVal value As Single)
            _CalcTtlIntakePerGrpDM = value
        End Set
    End Property
    Private _CalcTtlIntakePerHdAsFed As Single
    Public Property CalcTtlIntakePerHdAsFed() As Single
        Get
            Return _CalcTtlIntakePerHdAsFed
        End Get
        Set(ByVal value As Single)
            _CalcTtlIntakePerHdAsFed = value
        End Set
    End Property
    Private _CalcTtlIntakePerGrpAsFed As Single
    Public Property CalcTtlIntakePerGrpAsFed() As Single
        Get
            Return _CalcTtlIntakePerGrpAsFed
        End Get
        Set(ByVal value As Single)
            _CalcTtlIntakePerGrpAsFed = value
        End Set
    End Property
    Private _CalcTtlAnimalDaysPerGrp As Single
    Public Property CalcTtlAnimalDaysPerGrp() As Single
        Get
            Return _CalcTtlAnimalDaysPerGrp
        End Get
        Set(ByVal value As Single)
            _CalcTtlAnimalDaysPerGrp = value
        End Set
    End Property
    Private _CalcTtlGainPerGrp As Single
    Public Property CalcTtlGainPerGrp() As Single
        Get
            Return _CalcTtlGainPerGrp
        End Get
        Set(ByVal value As Single)
            _CalcTtlGainPerGrp = value
        End Set
    End Property
    Private _CalcTtlGainPerGrpDanny As Single
    Public Property CalcTtlGainPerGrpDanny() As Single
        Get
            ' Group gain counts only the head left at the end. Example: 98 head out at 600 minus
            ' 100 head in at 281.227 gives 58,800 - 28,122.7 = 30,677.3. Deaths therefore lower
            ' it.
            _CalcTtlGainPerGrpDanny = (CalcLastPeriodOutWeight * CalcLastPeriodEndNumAnimals) - (PurchaseInWeight * NumAnimalsPurchased)
            Return _CalcTtlGainPerGrpDanny
        End Get
        Set(ByVal value As Single)
            _CalcTtlGainPerGrpDanny = value
        End Set
    End Property
    'TOTAL INTAKE PER HEAD PER DAY DM
    Private _CalcTtlIntakePerHdPerDayDM As Single
    Public Property CalcTtlIntakePerHdPerDayDM() As Single
        Get
            Dim TtlDays As Integer = CalcTtlDaysInPeriods

            If TtlDays > 0 Then
                ' _CalcTtlIntakePerHdDM is filled by PerformSummaryCalcs; this divides it by the
                ' total days in periods.
                _CalcTtlIntakePerHdPerDayDM = _CalcTtlIntakePerHdDM / TtlDays
            Else
                _CalcTtlIntakePerHdPerDayDM = 0
            End If
            Return _CalcTtlIntakePerHdPerDayDM
        End Get
        Set(ByVal value As Single)
            _CalcTtlIntakePerHdPerDayDM = value

        End Set
    End Property
    'AVG TOTAL INTAKE PER HEAD (AKA "overall intake per head") PER DAY DM
    Private _CalcOverallIntakePerHdPerDayDM As Single
    Public Property CalcOverallIntakePerHdPerDayDM() As Single
        Get
            'the average of the total intake per animal per day over the entire group weighted for time. Should be calculated once per group, not during each period
            'can only be calculated once all periods have assigned projected/inputted intakes
            If _CalcTtlAnimalDaysPerGrp > 0 Then
                ' Both totals are group-wide, so this average is weighted by head as well as by
                ' days. It is 0 until PerformSummaryCalcs has filled the animal days.
                _CalcOverallIntakePerHdPerDayDM = _CalcTtlIntakePerGrpDM / _CalcTtlAnimalDaysPerGrp
            Else
                _CalcOverallIntakePerHdPerDayDM = 0
            End If
            Return _CalcOverallIntakePerHdPerDayDM
        End Get
        Set(ByVal value As Single)
            _CalcOverallIntakePerHdPerDayDM = value
        End Set
    End Property
    'TOTAL INTAKE PER HEAD PER DAY As Fed
    Private _CalcTtlIntakePerHdPerDayAsFed As Single
    Public Property CalcTtlIntakePerHdPerDayAsFed() As Single
        Get
            Dim TtlDays As Integer = CalcTtlDaysInPeriods

            If TtlDays > 0 Then
                _CalcTtlIntakePerHdPerDayAsFed = _CalcTtlIntakePerHdAsFed / TtlDays
            Else
                _CalcTtlIntakePerHdPerDayAsFed = 0
            End If
            Return _CalcTtlIntakePerHdPerDayAsFed
        End Get
        Set(ByVal value As Single)
            _CalcTtlIntakePerHdPerDayAsFed = value

        End Set
    End Property
    'AVG TOTAL INTAKE PER HEAD (AKA "overall intake per head") PER DAY As Fed
    Private _CalcOverallIntakePerHdPerDayAsFed As Single
    Public Property CalcOverallIntakePerHdPerDayAsFed() As Single
        Get
            'the average of the total intake per animal per day over the entire group weighted for time. Should be calculated once per group, not during each period
            'can only be calculated once all periods have assigned projected/inputted intakes
            If _CalcTtlAnimalDaysPerGrp > 0 Then
                _CalcOverallIntakePerHdPerDayAsFed = _CalcTtlIntakePerGrpAsFed / _CalcTtlAnimalDaysPerGrp
            Else
                _CalcOverallIntakePerHdPerDayAsFed = 0
            End If
            Return _CalcOverallIntakePerHdPerDayAsFed
        End Get
        Set(ByVal value As Single)
            _CalcOverallIntakePerHdPerDayAsFed = value
        End Set
    End Property


    'OVERALL FEED to GAIN RATIO per DM group total intake OVER gain
    Private _CalcOverallFeedPerGainDM As Single
    Public ReadOnly Property CalcOverallFeedPerGainDM() As Single
        Get
            ' Feed-to-gain ratios and costs of gain use the group gain above. They are 0 when that
            ' gain is zero or negative.
            If CalcTtlGainPerGrpDanny > 0 Then
                _CalcOverallFeedPerGainDM = CalcTtlIntakePerGrpDM / CalcTtlGainPerGrpDanny
            Else
                _CalcOverallFeedPerGainDM = 0
            End If
            Return _CalcOverallFeedPerGainDM
        End Get
    End Property

    'OVERALL FEED to GAIN RATIO per group total intake OVER gain
    Private _CalcOverallFeedPerGainAsFed As Single
    Public ReadOnly Property CalcOverallFeedPerGainAsFed() As Single
        Get
            If CalcTtlGainPerGrpDanny > 0 Then
                _CalcOverallFeedPerGainAsFed = CalcTtlIntakePerGrpAsFed / CalcTtlGainPerGrpDanny
            Else
                _CalcOverallFeedPerGainAsFed = 0
            End If
            Return _CalcOverallFeedPerGainAsFed
        End Get
    End Property

    'DEATHLOSS PERCENT FOR WHOLE GROUP
    Private _CalcOverallDeathLossPerc As Single
    Public ReadOnly Property CalcOverallDeathLossPerc() As Single
        Get
            ' Example: 100 bought and 98 left give 2 percent. With no periods the end count reads
            ' as 1.
            _CalcOverallDeathLossPerc = If(NumAnimalsPurchased > 0, ((1 - (CalcLastPeriodEndNumAnimals / NumAnimalsPurchased)) * 100), 0)

            Return _CalcOverallDeathLossPerc
        End Get
    End Property

    'TOTAL YARDAGE PAID
    Private _CalcTtlYardage As Single
    Public ReadOnly Property CalcTtlYardage() As Single
        Get
            Dim Ydge As Single
            _CalcTtlYardage = 0
            For Each Prd As clsPeriods In _Periods
                ' Yardage is charged on head at period start for every day. Example: 100 head for
                ' 60 days at 0.45 give 2,700.
                Ydge = (Prd.PeriodStartNumAnimals * Prd.PeriodDays) * _YardageFee
                _CalcTtlYardage += Ydge
            Next
            Return _CalcTtlYardage
        End Get
    End Property
    Private _CalcTtlYardagePerHd As Single
    Public Property CalcTtlYardagePerHd() As Single
        Get
            Return _CalcTtlYardagePerHd
        End Get
        Set(ByVal value As Single)
            _CalcTtlYardagePerHd = value
        End Set
    End Property

    'TOTAL Interest on ANIMALS
    Private _CalcTtlIntOnAnimals As Single
    Public ReadOnly Property CalcTtlIntOnAnimals() As Single
        Get
            ' Simple interest for the days in periods on a 365-day year. Example: 43,941 at 8
            ' percent for 150 days gives 1,444.63.
            _CalcTtlIntOnAnimals = CalcTtlPurchasePrice * _InterestOnAnimals / 100 * CalcTtlDaysInPeriods / 365
            Return _CalcTtlIntOnAnimals
        End Get

    End Property
    Private _CalcTtlIntOnAnimalsPerHd As Single
    Public Property CalcTtlIntOnAnimalsPerHd() As Single
        Get
            Return _CalcTtlIntOnAnimalsPerHd
        End Get
        Set(ByVal value As Single)
            _CalcTtlIntOnAnimalsPerHd = value
        End Set
    End Property
    'TOTAL ANIMAL COST
    Private _CalcTtlAnimalCost As Single
    Public ReadOnly Property CalcTtlAnimalCost() As Single
        Get
            _CalcTtlAnimalCost = CalcTtlPurchasePrice + CalcTtlIntOnAnimals
            Return _CalcTtlAnimalCost
        End Get
    End Property
    'TOTAL ANIMAL COST per hd
    Private _CalcTtlAnimalCostPerHd As Single
    Public ReadOnly Property CalcTtlAnimalCostPerHd() As Single
        Get
            ' CalcTtlIntOnAnimalsPerHd is filled only by PerformSummaryCalcs, so this reads as
            ' purchase price alone until then.
            _CalcTtlAnimalCostPerHd = CalcTtlPurchasePricePerHd + CalcTtlIntOnAnimalsPerHd
            Return _CalcTtlAnimalCostPerHd
        End Get
    End Property


    'TOTAL Interest on Feed AND OPERATIONS - Carrying Charge / Ruminant
    Private _CalcTtlIntOnFeed As Single
    Public ReadOnly Property CalcTtlIntOnFeed() As Single
        Get
            ' Interest is charged on half the feed cost, as on an average balance over the feeding
            ' days. Example: 50,000 at 6 percent for 150 days gives 616.44.
            _CalcTtlIntOnFeed = ((CalcTtlFeedCost / 2) * (_InterestOnFeed / 100) * (CalcTtlDaysInPeriods / 365))
            Return _CalcTtlIntOnFeed
        End Get
    End Property
    Private _CalcTtlIntOnOperations As Single
    Public ReadOnly Property CalcTtlIntOnOperations() As Single
        Get
            ' Operations cost is halved the same way. It covers yardage, trucking in and out,
            ' processing, implants and sales fees.
            _CalcTtlIntOnOperations = ((CalcTtlOperationsCost / 2) * (_InterestOnFeed / 100) * (CalcTtlDaysInPeriods / 365))
            'Multiplier is InterestOnFeed Rate
            Return _CalcTtlIntOnOperations
        End Get
    End Property
    Private _CalcTtlIntOnFeedAndOps As Single
    Public ReadOnly Property CalcTtlIntOnFeedAndOps() As Single
        Get
            _CalcTtlIntOnFeedAndOps = CalcTtlIntOnFeed + CalcTtlIntOnOperations
            Return _CalcTtlIntOnFeedAndOps
        End Get
    End Property

    Private _CalcTtlIntOnFeedAndOpsPerHd As Single
    Public Property CalcTtlIntOnFeedAndOpsPerHd() As Single
        Get
            Return _CalcTtlIntOnFeedAndOpsPerHd
        End Get
        Set(ByVal value As Single)
            _CalcTtlIntOnFeedAndOpsPerHd = value
        End Set
    End Property
    'TOTAL SALES COST
    Private _CalcTtlSalesCost As Single
    Public ReadOnly Property CalcTtlSalesCost() As Single
        Get
            _CalcTtlSalesCost = CalcNumAnimalsSold * _SalesFee
            Return _CalcTtlSalesCost
        End Get
    End Property


    Private _CalcTtlSalesCostPerHd As Single
    Public Property CalcTtlSalesCostPerHd() As Single
        Get
            Return _CalcTtlSalesCostPerHd
        End Get
        Set(ByVal value As Single)
            _CalcTtlSalesCostPerHd = value
        End Set
    End Property

    'TOTAL TRUCKING OUT FEE - OVERALL DATA
    Private _CalcTtlTruckingOutFee As Single
    Public ReadOnly Property CalcTtlTruckingOutFee() As Single
        Get
            _CalcTtlTruckingOutFee = CalcNumAnimalsSold * _TruckingOutFee
            Return _CalcTtlTruckingOutFee
        End Get
    End Property

    'TOTAL TRUCKING FEE - OVERALL DATA
    Private _CalcTtlTruckingFee As Single
    Public ReadOnly Property CalcTtlTruckingFee() As Single
        Get
            _CalcTtlTruckingFee = CalcTtlTruckingInFee + CalcTtlTruckingOutFee
            Return _CalcTtlTruckingFee
        End Get
    End Property
    Private _CalcTtlTruckingFeePerHd As Single
    Public Property CalcTtlTruckingFeePerHd() As Single
        Get
            Return _CalcTtlTruckingFeePerHd
        End Get
        Set(ByVal value As Single)
            _CalcTtlTruckingFeePerHd = value
        End Set
    End Property

    'TOTAL OPERATIONS COST - OVERALL DATA
    Private _CalcTtlOperationsCost As Single
    Public ReadOnly Property CalcTtlOperationsCost() As Single
        Get
            ' Sales fees and trucking out use head sold. Trucking in, processing and implants use
            ' head bought, and yardage uses head on feed in each period.
            _CalcTtlOperationsCost = CalcTtlYardage + CalcTtlTruckingInFee + CalcTtlTruckingOutFee + CalcTtlProcessingInFee + CalcTtlImplantCost + CalcTtlSalesCost
            Return _CalcTtlOperationsCost
        End Get
    End Property

    'TOTAL FEED and OPERATIONS COST - OVERALL DATA
    Private _CalcTtlFdAndOpsCost As Single
    Public ReadOnly Property CalcTtlFdAndOpsCost() As Single
        Get
            _CalcTtlFdAndOpsCost = CalcTtlFeedCost + CalcTtlOperationsCost

            Return _CalcTtlFdAndOpsCost
        End Get
    End Property

    'TOTAL FEED, OPERATIONS and INTEREST COST - OVERALL DATA
    Private _CalcTtlFdAndOpsAndIntCost As Single
    Public ReadOnly Property CalcTtlFdAndOpsAndIntCost() As Single
        Get
            _CalcTtlFdAndOpsAndIntCost = CalcTtlFdAndOpsCost + CalcTtlIntOnAnimals + CalcTtlIntOnFeedAndOps
            Return _CalcTtlFdAndOpsAndIntCost
        End Get
    End Property
    Private _CalcTtlFdAndOpsAndIntCostPerHd As Single
    Public Property CalcTtlFdAndOpsAndIntCostperHd() As Single
        Get
            Return _CalcTtlFdAndOpsAndIntCostPerHd
        End Get
        Set(ByVal value As Single)
            _CalcTtlFdAndOpsAndIntCostPerHd = value
        End Set
    End Property

    'TOTAL COST - OVERALL DATA
    Private _CalcTtlCost As Single
    Public ReadOnly Property CalcTtlCost() As Single
        Get
            ' Purchase price plus feed, operations and all interest. Interest on animals is
            ' counted once, inside CalcTtlFdAndOpsAndIntCost.
            _CalcTtlCost = CalcTtlPurchasePrice + CalcTtlFdAndOpsAndIntCost
            Return _CalcTtlCost
        End Get
    End Property

    'NET INCOME per animal sold - OVERALL DATA
    Private _CalcNetIncomePerHeadSold As Single
    Public ReadOnly Property CalcNetIncomePerHeadSold() As Single
        Get
            ' Divides by CalcNumAnimalsSold, the same head count the sales income is figured on.
            _CalcNetIncomePerHeadSold = If(CalcNumAnimalsSold > 0, CalcNetIncome / CalcNumAnimalsSold, 0)
            Return _CalcNetIncomePerHeadSold
        End Get
    End Property

    'NET INCOME - OVERALL DATA
    Private _CalcNetIncome As Single
    Public ReadOnly Property CalcNetIncome() As Single
        Get
            _CalcNetIncome = CalcTtlSalePrice - CalcTtlCost
            Return _CalcNetIncome
        End Get
    End Property

    'BREAKEVEN AVERAGE SALES PRICE to zero NetIncome
    Private _CalcBreakevenAvgSalesPrice As Single
    Public ReadOnly Property CalcBreakevenAvgSalesPrice() As Single
        'This assumes the group was bought as a transfer that already has a purchase price.
        'ACCOUNTING only
        Get
            If CalcNumAnimalsSold <= 0 Then
                _CalcBreakevenAvgSalesPrice = 0
            Else
                ' Price per 100 weight units of shrunk out weight at which sales equal total cost.
                ' Example: a cost of 90,000 and 98 head at 422.3 give 90,000 / 413.854 = 217.47.
                _CalcBreakevenAvgSalesPrice = CalcTtlCost / (CalcNumAnimalsSold * (CalcShrunkOutWeight / 100))
            End If

            Return _CalcBreakevenAvgSalesPrice
        End Get
    End Property

    'BREAKEVEN INITIAL PURCHASE PRICE to zero NetIncome
    Private _CalcBreakevenPurchPrice As Single
    Public ReadOnly Property CalcBreakevenPurchPrice() As Single
        'Need to keep the current purchase price of the Group

        Get
            ' NetCost is what the sale leaves after every cost except the purchase price and its
            ' interest.
            Dim NetCost As Single = CalcTtlSalePrice - (CalcTtlCost - CalcTtlAnimalCost)
            Dim CarryCharge As Single = (_InterestOnAnimals / 100) * (CalcTtlDaysInPeriods / 365)
            Dim BaseCost As Single = _NumAnimalsPurchased * CalcPurchaseWeight
            ' Solves NetCost = head × unshrunk weight / 100 × price × (1 + rate × days / 365) for
            ' price. Example: 100 head at 292.94, 8 percent and 150 days give 29,294 × 1.03288 =
            ' 30,257.1. A NetCost of 40,000 then gives 132.20.
            Dim TotalCost As Single = BaseCost * (1 + CarryCharge)
            If TotalCost <= 0 Then
                _CalcBreakevenPurchPrice = 0
            Else
                _CalcBreakevenPurchPrice = (NetCost / TotalCost) * 100
            End If

            'subtracts out animal costs before the breakeven purchase price so that the interest on animals is not counted twice when projecting

            Return _CalcBreakevenPurchPrice
        End Get
    End Property

    Private _CalcFeedCostOfGain As Single
    Public ReadOnly Property CalcFeedCostOfGain() As Single
        Get
            If CalcTtlGainPerGrpDanny > 0 Then
                ' Feed cost per 100 weight units of group gain. Example: 50,000 over a gain of
                ' 30,677.3 gives 162.99.
                _CalcFeedCostOfGain = CalcTtlFeedCost / (CalcTtlGainPerGrpDanny / 100)
            Else
                _CalcFeedCostOfGain = 0
            End If

            Return _CalcFeedCostOfGain
        End Get
    End Property

    Private _CalcTtlCostOfGain As Single
    Public ReadOnly Property CalcTtlCostOfGain() As Single
        Get
            If CalcTtlGainPerGrpDanny > 0 Then
                ' Every cost except the purchase price, interest on animals included, per 100
                ' units of group gain.
                _CalcTtlCostOfGain = (CalcTtlCost - CalcTtlPurchasePrice) / (CalcTtlGainPerGrpDanny / 100)
            Else
                _CalcTtlCostOfGain = 0
            End If


            Return _CalcTtlCostOfGain
        End Get
    End Property

    Private _CalcFirstPeriodStartDate As Date
    Public ReadOnly Property CalcFirstPeriodStartDate() As Date

        Get
            Try
                _CalcFirstPeriodStartDate = _Periods.First.PeriodStartDate
                Return _CalcFirstPeriodStartDate
            Catch ex As Exception
                ' An empty list returns DefaultDate instead of throwing.
                _CalcFirstPeriodStartDate = DefaultDate
                Return _CalcFirstPeriodStartDate
            End Try
        End Get
    End Property
    Private _CalcLastPeriodEndDate As Date
    Public ReadOnly Property CalcLastPeriodEndDate() As Date

        Get
            Try
                _CalcLastPeriodEndDate = _Periods.Last.PeriodEndDate
                Return _CalcLastPeriodEndDate
            Catch ex As Exception
                _CalcLastPeriodEndDate = DefaultDate
                Return _CalcLastPeriodEndDate
            End Try
        End Get
    End Property

    Private _CalcFirstPeriodStartNumAnimals As Long
    Public ReadOnly Property CalcFirstPeriodStartNumAnimals() As Long

        Get
            Try
                _CalcFirstPeriodStartNumAnimals = _Periods.First.PeriodStartNumAnimals
                Return _CalcFirstPeriodStartNumAnimals
            Catch ex As Exception
                ' An empty list reads as 1 head, not 0.
                _CalcFirstPeriodStartNumAnimals = 1
                Return _CalcFirstPeriodStartNumAnimals
            End Try
        End Get
    End Property
    Private _CalcLastPeriodEndNumAnimals As Long
    Public ReadOnly Property CalcLastPeriodEndNumAnimals() As Long

        Get
            Try
                _CalcLastPeriodEndNumAnimals = _Periods.Last.PeriodEndNumAnimals
                Return _CalcLastPeriodEndNumAnimals

            Catch ex As Exception
                _CalcLastPeriodEndNumAnimals = 1
                Return _CalcLastPeriodEndNumAnimals
            End Try


        End Get
    End Property
    'UNSHRUNK IN WEIGHT
    Private _CalcPurchaseWeight As Single
    Public ReadOnly Property CalcPurchaseWeight() As Single
        Get
            If _PurchaseInShrink >= 0 And _PurchaseInShrink <= 100 Then
                ' Shrink is a percent of the unshrunk weight, so dividing restores it. Example:
                ' 281.227 at 4 percent gives 292.94. Values outside 0 to 100 leave the weight
                ' unchanged.
                _CalcPurchaseWeight = _PurchaseInWeight / (1 - (_PurchaseInShrink / 100))
            Else
                _CalcPurchaseWeight = _PurchaseInWeight
            End If

            Return _CalcPurchaseWeight
        End Get
    End Property
    Private _CalcShrunkInWeight As Single
    Public ReadOnly Property CalcShrunkInWeight() As Single
        Get
            If _PurchaseInShrink >= 0 And _PurchaseInShrink <= 100 Then
                ' Multiplying gives the weight after shrink instead. Example: 281.227 at 4 percent
                ' gives 269.98.
                _CalcShrunkInWeight = _PurchaseInWeight * (1 - (_PurchaseInShrink / 100))
            Else
                _CalcShrunkInWeight = _PurchaseInWeight
            End If
            Return _CalcShrunkInWeight
        End Get
    End Property

    Private _CalcShrunkOutWeight As Single
    Public ReadOnly Property CalcShrunkOutWeight() As Single
        Get
            If _SaleOutShrink >= 0 And _SaleOutShrink <= 100 Then

                ' Based on the last period's out weight, not SaleOutWeight. Example: 430.913 at 2
                ' percent gives 422.29.
                _CalcShrunkOutWeight = CalcLastPeriodOutWeight * (1 - (_SaleOutShrink / 100))
            Else
                _CalcShrunkOutWeight = CalcLastPeriodOutWeight
            End If

            Return _CalcShrunkOutWeight
        End Get
    End Property

    Private _CalcSaleAvgPrice As Single
    Public ReadOnly Property CalcSaleAvgPrice() As Single
        Get
            ' Blended price per 100 weight units. Example: 60 percent choice at 120 and select at
            ' 110 give 116.
            _CalcSaleAvgPrice = ((_SalePercentChoice / 100) * _SaleChoicePrice) + ((1 - (_SalePercentChoice / 100)) * _SaleSelectPrice)
            Return _CalcSaleAvgPrice
        End Get
    End Property
    Private _NameAndDate As String
    Public ReadOnly Property NameAndDate() As String
        Get
            ' The date is turned into text in the current culture's format.
            _NameAndDate = _GroupName & " -- " & _GroupArrivalDate
            Return _NameAndDate
        End Get
    End Property

    Private _ProgramMode As String
    Public Property ProgramMode() As String
        Get
            Return _ProgramMode
        End Get
        Set(ByVal value As String)
            _ProgramMode = value
        End Set
    End Property

    Private _GroupProFeedIDs As New List(Of String)
    Public ReadOnly Property GroupProFeedIDs() As List(Of String)
        Get
            ' Distinct feed IDs in first-seen order over all periods, skipping periods without a
            ' recipe. A new list is built on every read.
            Dim IDList As New List(Of String)
            For Each Prd As clsPeriods In _Periods
                If Not IsNothing(Prd.PeriodRecipe) Then
                    For Each Fd As clsFeed In Prd.PeriodRecipe.Feeds
                        If Not IDList.Contains(Fd.ID) Then
                            IDList.Add(Fd.ID)
                        End If
                    Next
                End If

            Next
            _GroupProFeedIDs = IDList
            Return IDList
        End Get
    End Property

    Private _GroupFLFeedIDs As New List(Of Long)
    Public ReadOnly Property GroupFLFeedIDs() As List(Of Long)
        Get
            ' Same as GroupProFeedIDs, keyed by FeedID instead of ID.
            Dim IDList As New List(Of Long)
            'Adds FLFeedIDs from all Periods
            For Each Prd As clsPeriods In _Periods
                If Not IsNothing(Prd.PeriodRecipe) Then
                    For Each Fd As clsFeed In Prd.PeriodRecipe.Feeds
                        If Not IDList.Contains(Fd.FeedID) Then
                            IDList.Add(Fd.FeedID)
                        End If
                    Next
                End If
            Next
            _GroupFLFeedIDs = IDList
            Return IDList
        End Get
    End Property

    Private _GroupFeeds As New List(Of clsPeriodFeeds)
    Public ReadOnly Property GroupFeeds As List(Of clsPeriodFeeds)
        Get
            Dim Fds As List(Of clsPeriodFeeds)
            Dim PrdFdComponents As clsPeriodFeeds
            Fds = New List(Of clsPeriodFeeds)
            Dim FdIDs As New List(Of String)
            FdIDs = Me.GroupProFeedIDs
            'All periods in a group have ALL used feeds in the Grop, whether or not they are truly listed in their recipe

            For Each Prd As clsPeriods In _Periods
                ' Every period is given the same group-wide ID list, in first-seen order.
                PrdFdComponents = New clsPeriodFeeds(Prd, FdIDs, _ProgramMode)
                Fds.Add(PrdFdComponents)
            Next
            _GroupFeeds = Fds
            Return Fds
        End Get
    End Property
    Private _GroupFeedTotals As clsGroupFeeds
    Public ReadOnly Property GroupFeedTotals As clsGroupFeeds
        Get
            ' A new totals object is built on every read.
            _GroupFeedTotals = New clsGroupFeeds(Me)
            Return _GroupFeedTotals
        End Get
    End Property
#End Region

#Region "Constructors"
    Sub New()
        ' Empty constructor
        ' Called in DBFunctions.DBSaveNewCattleGroup
        _Periods = New List(Of clsPeriods)
        ' The list is never left empty: a new group holds one empty period.
        Dim Prd As New clsPeriods("Empty Period", DefaultDate)
        _Periods.Add(Prd)
        _Economics = New clsEconomics("Empty Econ Template", DefaultDate) '8
    End Sub

    ''' <summary> Constructor to create a new Cattle Group including a name and arrival date </summary>
    ''' <param name="GroupName"> GroupName as a string </param>
    ''' <param name="GroupArrivalDate"> GroupArrivalDate as a date </param>
    ''' <remarks>
    ''' Needed a constructor to create a cattle group with only record numbers for accounting purposes
    ''' Called in DBFunctions.DBNewTransferGroup
    ''' </remarks>
    Sub New(ByVal GroupName As String, ByVal GroupArrivalDate As Date) '8
        ' Create cattle group; link to period
        _GroupName = GroupName
        _GroupArrivalDate = GroupArrivalDate
        _LastUpdateDate = Now
        _Periods = New List(Of clsPeriods)
        Dim Prd As New clsPeriods("Empty Period", GroupArrivalDate)
        _Periods.Add(Prd)
        _Economics = New clsEconomics("Empty Economics", GroupArrivalDate)
    End Sub

    ''' <summary>
    ''' Constructor to create a single cattle group object, based on an existing cattle group object, but with a NEW name 
    ''' </summary>
    ''' <param name="ExistingCattleGroup"> Existing cattle group object </param>
    ''' <param name="newName">New name for the newly created cattle group object</param>
    ''' <remarks>
    ''' Called in DBFunctions.DBCopyGroup
    ''' </remarks>
    Sub New(ByVal ExistingCattleGroup As clsCattleGroup, Optional newName As String = "")
        'new decleration for deep copy
        'will not copy a group ID
        With ExistingCattleGroup
            ' The copy never keeps the source's ID. -1 is given to it and to each copied period.
            _GroupID = -1
            ' Without newName the copy's name is empty.
            _GroupName = newName
            _GroupArrivalDate = .GroupArrivalDate
            _EconID = .EconID
            _EconName = .EconName
            _EconDate = .EconDate
            _EnvName = .EnvName
            _LastUpdateDate = Now
            _Notes = .Notes
            _Periods = New List(Of clsPeriods)
            If Not IsNothing(.Periods) Then
                For Each Prd As clsPeriods In .Periods
                    Dim vPrd As New clsPeriods(Prd, "")
                    'must do in two lines because the constructor calls 20 database items each if set in the constructor
                    vPrd.GroupName = _GroupName 'so that each period has the same GroupName to GroupID mapping when passing on to calcutions 12/18/18
                    vPrd.GroupArrivalDate = _GroupArrivalDate 'so that each period has the same Q arrival date to GroupID mapping when passing on to calcutions 12/18/18
                    vPrd.GroupID = _GroupID
                    _Periods.Add(vPrd)
                Next
            Else
                ' With no source periods the copy gets one empty period starting now, so the list
                ' is not empty.
                Dim newPRD As New clsPeriods(RM.GetString("Empty Period"), Now)
                newPRD.GroupName = _GroupName 'so that each period has the same GroupName to GroupID mapping when passing on to calcutions 12/18/18
                newPRD.GroupArrivalDate = _GroupArrivalDate 'so that each period has the same Q arrival date to GroupID mapping when passing on to calcutions 12/18/18
                newPRD.GroupID = _GroupID 'so that each period has the same GroupID mapping when passing on to calcutions 12/18/18
                _Periods.Add(newPRD)
            End If
            If Not IsNothing(.Economics) Then
                ' A new economics object is made, so the two groups do not share one template
                ' instance.
                _Economics = New clsEconomics(.Economics, "")
            Else
                _Economics = New clsEconomics("Empty Econ Template", DefaultDate)
            End If
            ' Copied through the property, so a source holding DefaultDate yields its arrival date
            ' as a concrete purchase date.
            _PurchaseDate = .PurchaseDate
            _PurchasePrice = .PurchasePrice
            _YardageFee = .YardageFee
            _InterestOnAnimals = .InterestOnAnimals
            _InterestOnFeed = .InterestOnFeed
            _TruckingInFee = .TruckingInFee
            _ProcessingInFee = .ProcessingInFee
            _NumImplants = .NumImplants
            _ImplantCost = .ImplantCost
            _BetaAgonistUsed = .BetaAgonistUsed
            _SalePercentChoice = .SalePercentChoice
            _SaleSelectPrice = .SaleSelectPrice
            _SaleChoicePrice = .SaleChoicePrice
            _TruckingOutFee = .TruckingOutFee
            _SalesFee = .SalesFee
            _NumAnimalsPurchased = .NumAnimalsPurchased
            _PurchaseInWeight = .PurchaseInWeight
            _PurchaseInBCS9 = .PurchaseInBCS9
            _PurchaseInShrink = .PurchaseInShrink
            _SaleOutWeight = .SaleOutWeight
            _SaleOutBCS9 = .SaleOutBCS9
            _SaleOutShrink = .SaleOutShrink
            _Sex = .Sex
            _FrameSize = .FrameSize
            _BreedType = .BreedType
            _PurchaseInAgeDays = .PurchaseInAgeDays
            _AdjustDMI = .AdjustDMI
            _JALNENEXIntakeBiasAdjust = .JALNENEXIntakeBiasAdjust
            _AutoAdjustDMIEnv = .AutoAdjustDMIEnv
            _AdjustMaintenance = .AdjustMaintenance
            _AutoAdjustMaint = .AutoAdjustMaint
            _GroupClosed = .GroupClosed
            _SaleDate = .SaleDate
            _NumAnimalsSold = .NumAnimalsSold
            _NumAnimalsDied = .NumAnimalsDied
            _NumAnimalsRefed = .NumAnimalsRefed
            _TotalPurchasePrice = .TotalPurchasePrice
            _TotalSalePrice = .TotalSalePrice
            _TotalFeedCost = .TotalFeedCost
            _TotalYardage = .TotalYardage
            _TotalIntOnAnimals = .TotalIntOnAnimals
            _TotalIntOnFeed = .TotalIntOnFeed
            _TotalSalesCost = .TotalSalesCost
            _TotalCost = .TotalCost
            _NetIncomePerHeadSold = .NetIncomePerHeadSold
            _NetIncome = .NetIncome

            ' Fields set only by calculation, such as the Calc totals, are not copied and start at
            ' zero.
            _ProgramMode = .ProgramMode
        End With
    End Sub
#End Region

#Region "Get Functions"
    ''' <summary>
    ''' Fills a new group with fixed starting values. Prices, fees and interest rates are left as
    ''' they are.
    ''' </summary>
    Public Sub SetCattleGroupDefaultValues()
        _EconName = RM.GetString("Undefined")
        _PurchaseDate = _GroupArrivalDate
        ' With these defaults the unshrunk purchase weight is 292.94 and the shrunk in weight is
        ' 269.98.
        _NumAnimalsPurchased = 100 '8 'affects period and animal days and head
        _PurchaseInWeight = 281.227 ' 8 'affects calculated purchase weight (unshrunk)
        _PurchaseInBCS9 = 5 '8
        _PurchaseInShrink = 4 '8
        _SaleOutWeight = 430.913 '8 'affects calculated sale weight (unshrunk)
        _SaleOutBCS9 = 5 '8
        _SaleOutShrink = 2 '8
        _Sex = "Steer" '8
        _FrameSize = "Medium" '8
        _BreedType = "Beef" '8
        _PurchaseInAgeDays = 300 '8 - affects age at final weight
        _AdjustDMI = True
        _JALNENEXIntakeBiasAdjust = True
        _AutoAdjustDMIEnv = True
        _AdjustMaintenance = True
        _AutoAdjustMaint = True
        _GroupClosed = False
    End Sub

    ''' <summary>
    ''' Creates an Economics Template from fields in Cattle Group object
    ''' </summary>
    Public Sub CreateEconTemplateFromFields()
        ' Reverse of the Economics setter: the group's fields overwrite the template it already
        ' holds, in place, so _Economics must not be Nothing.
        _Economics.EconID = _EconID
        _Economics.EconName = _EconName
        _Economics.EconDate = _EconDate
        _Economics.PurchasePrice = _PurchasePrice
        _Economics.YardageFee = _YardageFee
        _Economics.InterestOnAnimals = _InterestOnAnimals
        _Economics.InterestOnFeed = _InterestOnFeed
        _Economics.TruckingInFee = _TruckingInFee
        _Economics.ProcessingInFee = _ProcessingInFee
        _Economics.NumImplants = _NumImplants
        _Economics.ImplantCost = _ImplantCost
        _Economics.BetaAgonistUsed = _BetaAgonistUsed
        _Economics.SalePercentChoice = _SalePercentChoice
        _Economics.SaleSelectPrice = _SaleSelectPrice
        _Economics.SaleChoicePrice = _SaleChoicePrice
        _Economics.TruckingOutFee = _TruckingOutFee
        _Economics.SalesFee = _SalesFee
    End Sub

    ''' <summary> Delete a period from the cattle group object </summary>
    ''' <param name="PeriodName"> Name of the period to be deleted from the array of periods </param>
    Public Sub DeletePeriod(ByVal PeriodName As String)
        'Similar to modDbFunctions.DBDeletePeriod
        For Each Prd As clsPeriods In _Periods
            If Prd.PeriodName = PeriodName Then
                ' Exit For must follow Remove at once, because continuing a For Each over a
                ' changed List throws. Only the first period with the matching name is removed.
                _Periods.Remove(Prd)
                Exit For
            End If
        Next
    End Sub

    ''' <summary> Rename a period from the cattle group object </summary>
    ''' <param name="CurrentPeriodName"> Existing name of the period </param>
    ''' <param name="NewPeriodName"> New name for the period </param>
    Public Sub RenamePeriod(ByVal CurrentPeriodName As String, ByVal NewPeriodName As String)
        'Similar to modDbFunctions.DbSaveEditedPeriods
        For Each Prd As clsPeriods In _Periods
            ' Only the first match is renamed. Renaming to a name already in use leaves two
            ' periods of that name, and lookups by name find only the first.
            If Prd.PeriodName = CurrentPeriodName Then
                Prd.PeriodName = NewPeriodName
                Exit For
            End If
        Next
    End Sub

    ''' <summary> Gets a period from the cattle group object based on a named period </summary>
    ''' <param name="PeriodName"> Name of the period to be retrieved from the array of periods </param>
    ''' <returns> Returns the period </returns>
    Public Function GetPeriod(ByVal PeriodName As String) As clsPeriods
        'Similar to right side of RenamePeriod Sub above
        Dim tmpPrd As New clsPeriods("Empty Period", DefaultDate)
        ' When no period matches, a new empty period that is not in the list is returned, so
        ' changes made to it do not reach the group. With duplicate names the first match wins.
        For Each Prd As clsPeriods In _Periods
            If Prd.PeriodName = PeriodName Then
                tmpPrd = Prd
                Exit For                        'leave loop when name matches
            End If
        Next
        Return tmpPrd
    End Function

    ''' <summary> Checks to see if a named period exists in the cattle group </summary>
    ''' <param name="PeriodName"> Name of the period to check the existance of </param>
    ''' <returns> True or False if the period name is found </returns>
    Public Function PeriodExists(ByVal PeriodName As String) As Boolean
        For Each Prd As clsPeriods In _Periods
            If Prd.PeriodName = PeriodName Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' When renaming the group loops through periods to update the group name in the periods
    ''' </summary>
    ''' <param name="NewGroupName"> New group name </param>
    Public Sub UpdateGroupNameInPeriods(ByVal NewGroupName As String)
        For Each Prd As clsPeriods In _Periods
            Prd.GroupName = NewGroupName
        Next
    End Sub

    ''' <summary>
    ''' When setting group arrival date array of periods updates group arrival date inside each period object
    ''' </summary>
    ''' <param name="NewGroupArrivalDate"> New group arrival date </param>
    Public Sub UpdateGroupArrivalDateInPeriods(ByVal NewGroupArrivalDate As String)
        For Each Prd As clsPeriods In _Periods
            ' The string is converted to Date on assignment using the current culture. Text that
            ' is not a valid date throws.
            Prd.GroupArrivalDate = NewGroupArrivalDate
        Next
    End Sub
#End Region

#Region "Cascade Public Subs"
    ''' <summary>
    ''' Used when a user enters new data in the Periods screen and recalculates the group within the program
    ''' </summary>
    ''' <param name="PeriodName"> Period name</param>
    ''' <param name="NewStartDate"> New start date for the selected period </param>
    Public Sub CascadeUpdatePeriodStartDate(PeriodName As String, NewStartDate As Date)
        'Date Start gets reset by DBSaveNewPeriod method...saves information to the database
        If ProgramMode = "Accounting" Then
            ' Any mode other than "Accounting", including Nothing, is set to "Projection" before
            ' the group is recalculated.
            ProgramMode = "Accounting"
            modProjectionFunctions.CalculateAccounting(Me)
        Else
            ProgramMode = "Projection"
            modProjectionFunctions.CalculateProjections(Me, 0)
        End If

    End Sub

    ''' <summary>
    ''' Used when a user enters new data in the Periods screen and recalculates the group within the program
    ''' </summary>
    ''' <param name="PeriodName"> Period name </param>
    ''' <param name="NewStartNumAnimals"> New start num of animals as long </param>
    Public Sub CascadeUpdatePeriodStartNumAnimals(PeriodName As String, NewStartNumAnimals As Long)
        ' The end count is read right after the new start is set, so it already reflects the new
        ' start.
        Dim NewPeriodEndNumAnimals As Long
        Dim found As Boolean = False
        For Each Prd As clsPeriods In _Periods
            If found = False Then
                If Prd.PeriodName = PeriodName Then
                    found = True
                    Prd.PeriodStartNumAnimals = NewStartNumAnimals               'New starting number of animals is set for the Period

                    'This changes the end points (by design), but they should be stable
                    'if the period start is modified, since the death loss % is held stable
                    NewPeriodEndNumAnimals = Prd.PeriodEndNumAnimals
                End If
            Else
                ' Each later period starts with the head left at the end of the one before, so the
                ' change ripples to the end of the list. Periods before the named one are
                ' untouched, and an unknown name changes nothing.
                Prd.PeriodStartNumAnimals = NewPeriodEndNumAnimals
                NewPeriodEndNumAnimals = Prd.PeriodEndNumAnimals
            End If
        Next
    End Sub

    ''' <summary>
    ''' Used when a user enters new data in the Periods screen and recalculates the group within the program
    ''' </summary>
    ''' <param name="ProgramMode"> Program Mode as string value </param>
    ''' <param name="PeriodName"> Period name as a string value </param>
    ''' <param name="NewDays"> New number of days as an integer value </param>
    Public Sub CascadeUpdatePeriodDays(ProgramMode As String, PeriodName As String, NewDays As Integer)
        If ProgramMode = "Accounting" Then
            ' The ProgramMode parameter hides the property of the same name, so Me. is needed to
            ' store the mode on the group.
            Me.ProgramMode = "Accounting"
            modProjectionFunctions.CalculateAccounting(Me)
        Else
            Me.ProgramMode = "Projection"
            modProjectionFunctions.CalculateProjections(Me, 0)
        End If
    End Sub

    ''' <summary>
    ''' Used when a user enters new data in the Periods screen and recalculates the group within the program
    ''' </summary>
    ''' <param name="ProgramMode"> Program Mode as string value </param>
    ''' <param name="PeriodName"> Period name as a string value </param>
    ''' <param name="NewInWeight"> New in weight as a single value </param>
    Public Sub CascadeUpdatePeriodInWeight(ProgramMode As String, PeriodName As String, NewInWeight As Single)
        'WHEN PROJECTION MODE IS AT Q, AND THEN PRECEDING INOUT IS CHANGED WITHOUT APPLYING
        'PROJECTION IN WEIGHT VALUE WORKS, OTHERWISE RE-CALCULATION REVERTS BACK TO ORIGINAL VALUE SET BY Q FIELD
        If ProgramMode = "Accounting" Then
            Me.ProgramMode = "Accounting"
            'Call the modProjectionFunctions CalculateAccounting
            modProjectionFunctions.CalculateAccounting(Me)
        Else
            Me.ProgramMode = "Projection"
            modProjectionFunctions.CalculateProjections(Me, 0)
        End If

    End Sub


    ''' <summary>
    ''' Used when a user enters new data in the Periods screen and recalculates the group within the program
    ''' </summary>
    ''' <param name="ProgramMode"> Program Mode as string value </param>
    ''' <param name="NewPurchaseInAgeDays"> Original number of days as an integer value </param>
    Public Sub CascadeUpdatePurchaseInAgeDays(ProgramMode As String, NewPurchaseInAgeDays As Integer)
        'WHEN PROJECTION MODE IS AT Q, AND THEN PRECEDING INOUT IS CHANGED WITHOUT APPLYING
        'PROJECTION IN WEIGHT VALUE WORKS, OTHERWISE RE-CALCULATION REVERTS BACK TO ORIGINAL VALUE SET BY Q FIELD
        If ProgramMode = "Accounting" Then
            Me.ProgramMode = "Accounting"
            'Call the modProjectionFunctions CalculateAccounting
            modProjectionFunctions.CalculateAccounting(Me)
        Else
            Me.ProgramMode = "Projection"
            modProjectionFunctions.CalculateProjections(Me, 0)
        End If

    End Sub

    ''' <summary>
    ''' Used when a user enters new data in the Periods screen and recalculates the group within the program
    ''' </summary>
    ''' <param name="PeriodName"> Period name </param>
    ''' <param name="NewDeathLossPerc"> New death loss percent for the period </param>
    Public Sub CascadeUpdatePeriodDeathLossPerc(PeriodName As String, NewDeathLossPerc As Single)
        Dim StartNumAnimals As Long
        Dim found As Boolean = False
        For Each Prd As clsPeriods In _Periods
            If found = False Then
                If Prd.PeriodName = PeriodName Then
                    found = True
                    Prd.PeriodDeathLossPerc = NewDeathLossPerc
                    StartNumAnimals = Prd.PeriodEndNumAnimals
                End If
            Else
                ' Same chaining as for start head counts: the new death loss changes this period's
                ' end count, and each later period starts with the previous period's end count.
                Prd.PeriodStartNumAnimals = StartNumAnimals
                StartNumAnimals = Prd.PeriodEndNumAnimals
            End If
        Next
    End Sub

    ''' <summary>
    ''' Used when a user enters new data in the Periods screen and recalculates the group within the program
    ''' </summary>
    ''' <param name="PeriodName"> Period name </param>
    ''' <param name="NewInputtedADG"> New Inputted ADG as a single value </param>
    Public Sub CascadeUpdatePeriodInputtedADG(PeriodName As String, NewInputtedADG As Single)
        If ProgramMode = "Accounting" Then
            ProgramMode = "Accounting"
            'Call the modProjectionFunctions CalculateAccounting
            modProjectionFunctions.CalculateAccounting(Me)
        Else
            ProgramMode = "Projection"
            modProjectionFunctions.CalculateProjections(Me, 0)
        End If
    End Sub

    ''' <summary>
    ''' Used when a user leaves a period on a form and recalculates the group within the program
    ''' </summary>
    ''' <param name="PeriodName"> Period name </param>
    Public Sub CascadeUpdateProjections(ByVal PeriodName As String)
        'Summary function -- Updates all values based on user changes.
        ProgramMode = "Projection"
        'now in modProjectionFunctions.CalculateProjections
        modProjectionFunctions.CalculateProjections(Me, 0)
    End Sub

#End Region

#Region "Recipe and Feed Public Subs"
    Public Sub CascadeSetUsedADGs(ByVal ProgramMode As String, ByVal PeriodName As String)
        'Called from form_Periods and form_PeriodOperations in gridClosing for BCS9 
        'Called from modProjectionFunctions in CalculateProjections
        Dim found As Boolean = False
        For Each Prd As clsPeriods In _Periods
            ' Periods before the named one keep their used ADG. From the named one on, used ADG
            ' comes from the inputted value in Accounting mode and from the projected value in any
            ' other mode. Each period's own mode is set to match.
            If found = False Then
                If Prd.PeriodName = PeriodName Then
                    found = True
                    If ProgramMode = "Accounting" Then
                        Prd.ProgramMode = "Accounting"
                        Prd.PeriodUsedADG = Prd.PeriodInputtedADG
                    Else
                        Prd.ProgramMode = "Projection"
                        Prd.PeriodUsedADG = Prd.PeriodProjectedADG
                    End If
                End If
            Else
                If ProgramMode = "Accounting" Then
                    Prd.ProgramMode = "Accounting"
                    Prd.PeriodUsedADG = Prd.PeriodInputtedADG
                Else
                    Prd.ProgramMode = "Projection"
                    Prd.PeriodUsedADG = Prd.PeriodProjectedADG
                End If
            End If
        Next
    End Sub

    Public Sub CascadeSetUsedDMIs(ByVal ProgramMode As String, ByVal PeriodName As String)
        Dim found As Boolean = False
        For Each Prd As clsPeriods In _Periods
            ' Same rule for DMI. From the named period on, used DMI is the inputted value in
            ' Accounting mode and the projected value in any other mode. Earlier periods are left
            ' as they are.
            If found = False Then
                If Prd.PeriodName = PeriodName Then
                    found = True
                    If ProgramMode = "Accounting" Then
                        Prd.ProgramMode = "Accounting"
                        Prd.PeriodUsedDMI = Prd.PeriodInputtedDMI
                    Else
                        Prd.ProgramMode = "Projection"
                        Prd.PeriodUsedDMI = Prd.PeriodProjectedDMI
                    End If
                End If
            Else
                If ProgramMode = "Accounting" Then
                    Prd.ProgramMode = "Accounting"
                    Prd.PeriodUsedDMI = Prd.PeriodInputtedDMI
                Else
                    Prd.ProgramMode = "Projection"
                    Prd.PeriodUsedDMI = Prd.PeriodProjectedDMI
                End If
            End If
        Next
    End Sub


    'sub for recalc of totals, intakes, feeds, ADGs, DMIs etc in periods
    Public Sub PerformSummaryCalcs()
        ' With no periods, the totals keep whatever values an earlier call left in them.
        If IsNothing(_Periods) Then
            Exit Sub
        End If
        If _Periods.Count <= 0 Then
            Exit Sub
        End If

        ' The loop below only adds, so every total is zeroed first. Calling this twice without the
        ' reset would double them.
        _CalcTtlIntakePerHdDM = 0
        _CalcTtlIntakePerGrpDM = 0
        _CalcTtlIntakePerHdAsFed = 0
        _CalcTtlIntakePerGrpAsFed = 0
        _CalcTtlAnimalDaysPerGrp = 0
        _CalcTtlFeedCostPerHd = 0
        _CalcTtlYardagePerHd = 0
        _CalcTtlIntOnAnimalsPerHd = 0
        _CalcTtlIntOnFeedAndOpsPerHd = 0
        _CalcTtlTruckingFeePerHd = 0
        _CalcTtlSalesCostPerHd = 0
        _CalcTtlProcessingInFeePerHd = 0
        _CalcTtlImplantCostPerHd = 0
        _CalcTtlFdAndOpsAndIntCostPerHd = 0
        _CalcTtlGainPerGrp = 0
        For Each Prd As clsPeriods In _Periods
            ' Each period is given the group's mode before its own summary runs, so both work in
            ' the same mode.
            Prd.ProgramMode = ProgramMode
            Prd.PerformSummaryCalcs(Me)
            _CalcTtlIntakePerHdDM += Prd.IntakePerHdPerPrdDM
            _CalcTtlIntakePerGrpDM += Prd.IntakePerGrpPerPrdDM
            _CalcTtlIntakePerHdAsFed += Prd.IntakePerHdPerPrdAsFed
            _CalcTtlIntakePerGrpAsFed += Prd.IntakePerGrpPerPrdAsFed
            _CalcTtlAnimalDaysPerGrp += Prd.AnimalDaysPerGrpPerPrd
            _CalcTtlFeedCostPerHd += Prd.RecipeCostPerHdPerPrd
            _CalcTtlYardagePerHd += Prd.YardageCostPerHdPerPrd
            _CalcTtlIntOnAnimalsPerHd += Prd.IntCostOnAnimalsPerHdPerPrd
            _CalcTtlIntOnFeedAndOpsPerHd += Prd.IntCostOnFdAndOpsPerHdPerPrd
            _CalcTtlTruckingFeePerHd += Prd.TruckingCostPerHdPerPrd
            _CalcTtlSalesCostPerHd += Prd.SalesCostPerHdPerPrd
            _CalcTtlProcessingInFeePerHd += Prd.ProcessingCostPerHdPerPrd
            _CalcTtlImplantCostPerHd += Prd.ImplantCostPerHdPerPrd
            _CalcTtlFdAndOpsAndIntCostPerHd += Prd.TtlFdAndOpsAndIntPerHdPerPrd
            _CalcTtlGainPerGrp += Prd.TtlGainPerGrpPerPrd
        Next
    End Sub

    ''' <summary>
    ''' Returns "OK" or "FAILED". Lengthens, shortens or deletes trailing periods so the group ends
    ''' on the day the target finish weight (_SaleOutWeight) is reached. It recalculates in the
    ''' current mode after every change. There must be at least one period, since the last one is
    ''' indexed directly.
    ''' </summary>
    Public Function AdjustPeriodsToDesiredWeight() As String
        'Assumes Periods are formed and data is calculated
        Dim DaysToDesiredWeight As Integer

        Dim FinalPeriodIndex As Integer = _CalcPeriodIndexOfDesiredWeight
        Dim LastPeriodIndex As Integer = _Periods.Count - 1

        ' -1 means the target finish weight lies beyond the last period, so only the last period
        ' can be lengthened. Any other value is the index of the period in which the target is
        ' reached. Both this index and _CalcDateOfDesiredWeight must already hold results of the
        ' current calculation.
        If FinalPeriodIndex = -1 Then
            'Desired Weight is not achievable
            Dim UsedADG As Single = _Periods(LastPeriodIndex).PeriodUsedADG
            If UsedADG <= 0 Then
                MsgBox(RM.GetString("The ADG of the final Period is less than or equal to zero, therefore the Target Finished Weight cannot be reached."))
                Return "FAILED"
            End If
            'The last day's weight is within the last Period
            DaysToDesiredWeight = Ceiling((_SaleOutWeight - _Periods(LastPeriodIndex).PeriodInWeight) / UsedADG + 0)
            If DaysToDesiredWeight <= 0 Then
                MsgBox(RM.GetString("The calculated final Period Days is less than or equal to zero, therefore the Target Finished Weight cannot be reached."))
                Return "FAILED"
            End If
            Dim result As MsgBoxResult = PromptUserBeforeAlteringLastPeriod(_Periods(LastPeriodIndex), _Periods(LastPeriodIndex).PeriodDays, DaysToDesiredWeight)
            If result = MsgBoxResult.No Then
                Return "FAILED"
            Else
                ' The new day count is stored only after the user agrees.
                _Periods(LastPeriodIndex).PeriodDays = DaysToDesiredWeight
                If ProgramMode = "Accounting" Then
                    CalculateAccounting(Me)
                Else
                    CalculateProjections(Me, 0)
                End If
                ' Lengthening changes dates, so the calculation above sets a fresh index and date.
                ' If the target now lands in the last period, its days are trimmed again to end on
                ' the computed date.
                FinalPeriodIndex = _CalcPeriodIndexOfDesiredWeight 'needs further adjusting to put it into the new final day
                LastPeriodIndex = _Periods.Count - 1
                If FinalPeriodIndex = LastPeriodIndex Then
                    Periods(FinalPeriodIndex).PeriodDays = Ceiling(DateDiff(DateInterval.Day, Periods(FinalPeriodIndex).PeriodStartDate, _CalcDateOfDesiredWeight))
                    If ProgramMode = "Accounting" Then
                        CalculateAccounting(Me)
                    Else
                        CalculateProjections(Me, 0)
                    End If
                    Return "OK"
                Else
                    ' When the index still differs from the last period, the lengthened days stand
                    ' and the result is still "OK".
                    Return "OK"
                End If
            End If
        Else
            LastPeriodIndex = Periods.Count - 1
            If FinalPeriodIndex = LastPeriodIndex Then
                ' The target is reached inside the last period, so its days become the count from
                ' its start date to the computed target date.
                DaysToDesiredWeight = Ceiling(DateDiff(DateInterval.Day, Periods(LastPeriodIndex).PeriodStartDate, _CalcDateOfDesiredWeight))
                Dim result As MsgBoxResult = PromptUserBeforeAlteringLastPeriod(_Periods(LastPeriodIndex), _Periods(LastPeriodIndex).PeriodDays, DaysToDesiredWeight)
                If result = MsgBoxResult.No Then
                    Return "FAILED"
                Else
                    Periods(FinalPeriodIndex).PeriodDays = DaysToDesiredWeight
                    If ProgramMode = "Accounting" Then
                        CalculateAccounting(Me)
                    Else
                        CalculateProjections(Me, 0)
                    End If
                    Return "OK"
                End If
            Else
                'Need to delete some periods
                Dim result As MsgBoxResult = PromptUserBeforeDeletingPeriods(_Periods, FinalPeriodIndex + 1, LastPeriodIndex)
                If result = MsgBoxResult.No Then
                    Return "FAILED"
                Else
                    Try
                        'the following code is if someone was in Projection mode and had maintained a target weight and then BACK in accounting mode, a user decided to lengthen a period
                        For i As Integer = FinalPeriodIndex + 1 To LastPeriodIndex
                            ' Always index FinalPeriodIndex + 1. Each RemoveAt shifts the later
                            ' periods down, so the loop count decides how many go, not i. With a
                            ' final index of 2 and a last index of 5, three passes each delete
                            ' whatever sits at index 3.
                            Dim VarPeriodName As String = _Periods(FinalPeriodIndex + 1).PeriodName
                            ' The database row is removed before the list entry. If either call
                            ' throws, the remaining excess periods stay, and the code below still
                            ' recalculates and checks the result.
                            DBDeletePeriod(VarPeriodName, Me, _Periods(FinalPeriodIndex + 1))
                            _Periods.RemoveAt(FinalPeriodIndex + 1)
                        Next

                    Catch ex As Exception
                        MsgBox("Error deleting excess Periods to achieve Target Finished Weight.")
                    End Try
                    If ProgramMode = "Accounting" Then
                        CalculateAccounting(Me)
                    Else
                        CalculateProjections(Me, 0)
                    End If
                    FinalPeriodIndex = _CalcPeriodIndexOfDesiredWeight
                    LastPeriodIndex = _Periods.Count - 1

                    ' After the deletions the target must fall in the new last period. Otherwise
                    ' the adjustment is reported as failed with the deletions already done.
                    If FinalPeriodIndex = LastPeriodIndex Then
                        Periods(FinalPeriodIndex).PeriodDays = Ceiling(DateDiff(DateInterval.Day, Periods(FinalPeriodIndex).PeriodStartDate, _CalcDateOfDesiredWeight))
                        If ProgramMode = "Accounting" Then
                            CalculateAccounting(Me)
                        Else
                            CalculateProjections(Me, 0)
                        End If
                        Return "OK"
                    Else
                        MsgBox("Trouble adjusting the Periods to achieve Desired Weight")
                        Return "FAILED"
                    End If
                End If
            End If
        End If

    End Function

    Private Function PromptUserBeforeDeletingPeriods(Prds As List(Of clsPeriods), FirstPeriodIndexToDelete As Integer, LastPeriodIndexToDelete As Integer) As MsgBoxResult
        Dim i As Integer
        ' The period just before the first one to delete is the one that reaches the target, so
        ' FirstPeriodIndexToDelete must be at least 1.
        Dim CattleGroupInfo As String = Prds.Item(FirstPeriodIndexToDelete - 1).GroupName & " -- " & Prds.Item(FirstPeriodIndexToDelete - 1).GroupArrivalDate.ToShortDateString
        Dim FinalPeriodInfo As String = Prds.Item(FirstPeriodIndexToDelete - 1).PeriodName & " -- " & Prds.Item(FirstPeriodIndexToDelete - 1).PeriodStartDate.ToShortDateString
        Dim Msg As String = RM.GetString("For the Group:") & vbCrLf & vbCrLf & vbTab & CattleGroupInfo & vbCrLf & vbCrLf & RM.GetString("The Target Finished Weight is reached in the Period:") & vbCrLf & vbCrLf & vbTab & FinalPeriodInfo & vbCrLf & vbCrLf & RM.GetString("Would you like to DELETE the following excess Periods:") & vbCrLf & vbCrLf
        For i = FirstPeriodIndexToDelete To LastPeriodIndexToDelete
            Msg &= vbTab & Prds.Item(i).PeriodName & " -- " & Prds.Item(i).PeriodStartDate.ToShortDateString & vbCrLf
        Next
        Dim MsgTitle As String = RM.GetString("Delete Excess Periods?")
        Dim MsgButtons As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim MsgIcon As MessageBoxIcon = MessageBoxIcon.Question
        ' The second button, No, is the default, so pressing Enter does not delete periods.
        Dim MsgDefault As MessageBoxDefaultButton = MessageBoxDefaultButton.Button2
        Dim result As DialogResult
        ' MessageBox returns a DialogResult. Its Yes and No values equal those of MsgBoxResult, so
        ' callers can compare the result with MsgBoxResult.No.
        result = MessageBox.Show(Msg, MsgTitle, MsgButtons, MsgIcon, MsgDefault)
        Return result
    End Function

    Private Function PromptUserBeforeAlteringLastPeriod(Prd As clsPeriods, CurrentPeriodDays As Integer, NewPeriodDays As Integer) As MsgBoxResult
        Dim CattleGroupInfo As String = Prd.GroupName & " -- " & Prd.GroupArrivalDate.ToShortDateString
        Dim LastPeriodInfo As String = Prd.PeriodName & " -- " & Prd.PeriodStartDate.ToShortDateString
        Dim ChangedStr As String
        Dim Msg As String
        Dim MsgTitle As String
        If NewPeriodDays > CurrentPeriodDays Then
            ChangedStr = RM.GetString("IF we LENGTHEN the last Period from")
            Msg = RM.GetString("Do you want to LENGTHEN the Last Period?")
            MsgTitle = RM.GetString("Lengthen Last Period?")
        ElseIf NewPeriodDays < CurrentPeriodDays Then
            ChangedStr = RM.GetString("IF we SHORTEN the last Period from")
            Msg = RM.GetString("Do you want to SHORTEN the Last Period?")
            MsgTitle = RM.GetString("Shorten Last Period?")
        Else
            ' Equal day counts return No without showing a dialog, so the caller reports "FAILED"
            ' when no change is needed.
            Return MsgBoxResult.No
        End If

        Dim DialogMsg As String = RM.GetString("For the Group:") & vbCrLf & vbCrLf & vbTab & CattleGroupInfo & vbCrLf & vbCrLf & RM.GetString("The Target Finished Weight will be reached at the last day of the last Period:") & vbCrLf & vbCrLf _
            & vbTab & LastPeriodInfo & vbCrLf & vbCrLf _
            & ChangedStr & " " & CurrentPeriodDays & " " & RM.GetString("days to") & " " & NewPeriodDays & " " & RM.GetString("days.") & vbCrLf & vbCrLf _
            & Msg
        Dim MsgButtons As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim MsgIcon As MessageBoxIcon = MessageBoxIcon.Question
        ' No is the default button, so pressing Enter leaves the period unchanged.
        Dim MsgDefault As MessageBoxDefaultButton = MessageBoxDefaultButton.Button2
        Dim result As DialogResult
        result = MessageBox.Show(DialogMsg, MsgTitle, MsgButtons, MsgIcon, MsgDefault)
        Return result
    End Function
#End Region

End Class
