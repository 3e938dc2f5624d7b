''' <summary>
''' Holds the inputs for one feeding period of a cattle group and works out its results when they
''' are read. Stored inputs are set through plain properties or the two constructors. These include
''' the start date, length in days, head count, weights, gain and intake rates, death loss,
''' environment readings and recipe. Read-only properties recompute the end date, ages, out weight,
''' intake, gain, feed cost and feed-to-gain ratios on every read, and cache the last result in a
''' backing field. ProgramMode decides whether the inputted or projected gain and intake feed those
''' calculations. Group-level costs stay at zero until PerformSummaryCalcs is called with the owning
''' cattle group, which spreads the group's totals over this period by its share of days.
''' </summary>
Public Class clsPeriods
    Private _PeriodID As Long ' primary key for the period - this is the same as the row ID which is autoatically assigned
    Private _GroupID As Long ' links the period to the CattleGroup
    Private _GroupName As String ' gets populated when a Cattle Group object is assigned to a table
    Private _GroupArrivalDate As Date ' gets populated when a Cattle Group object is assigned to a table
    Private _PeriodName As String ' name of the period
    Private _PeriodStartDate As Date
    Private _PeriodRecipeName As String
    ''' <summary>
    ''' Both constructors put a recipe object here. The as-fed intake and feed-per-gain getters read
    ''' it directly, so they need PeriodRecipe to be non-Nothing, while the recipe-cost getters
    ''' return 0 when it is Nothing.
    ''' </summary>
    Private _PeriodRecipe As clsRecipe
    Private _LastUpdateDate As Date ' stores the last date the period was updated
    Private _Notes As String ' frees the user to record anything else of note
    Private _PeriodClosed As Boolean ' whether or not the period is locked
    Private _PeriodClosedDate As Date
    Private _PurchaseInAgeDays As Integer ' age of the animals when they were first purchased
    Private _PeriodPen As String
    ''' <summary>
    ''' Length of the period in days, counted inclusively, so 1 means the period starts and ends on
    ''' the same day. Every per-period total multiplies a daily rate by this value.
    ''' </summary>
    Private _PeriodDays As Integer
    Private _PeriodInWeight As Single
    Private _PeriodInputtedADG As Single ' user-inputted value
    Private _PeriodProjectedADG As Single ' projected ADG
    Private _PeriodUsedADG As Single ' ADG actually used in the calculations
    ''' <summary>
    ''' Death loss is held as a percentage, so 2.5 means 2.5 percent, not 0.025.
    ''' </summary>
    Private _PeriodDeathLossPerc As Single
    Private _PeriodInputtedDMI As Single ' user-inputted value
    Private _PeriodProjectedDMI As Single ' projected DMI
    Private _PeriodUsedDMI As Single ' DMI actually used in the calculations
    Private _PeriodAvgNEm As Single
    Private _PeriodAvgNEg As Single
    ''' <summary>
    ''' The start head count multiplies every group-level intake, gain and feed cost, and the end
    ''' head count is derived from it.
    ''' </summary>
    Private _PeriodStartNumAnimals As Long
    Private _PeriodBCS9 As Single
    Private _PeriodManualDMIAdj As Single
    Private _PeriodManualEnvAdj As Single
    Private _PeriodTemperature As Single
    Private _PeriodWindSpeed As Single
    Private _PeriodMudDepth As Single
    Private _PeriodCoatCondition As String
    Private _PeriodHairDepth As Single
    ''' <summary>
    ''' Only the exact value "Accounting" makes the used ADG and DMI follow the inputted values; any
    ''' other string selects the projected values.
    ''' </summary>
    Private _ProgramMode As String
    ''' <summary>
    ''' From here on, the backing fields of read-only properties only cache the last value their
    ''' getter computed. They are recalculated on every read, so nothing should rely on them between
    ''' reads.
    ''' </summary>
    Private _PeriodEndDate As Date
    Private _PeriodEndNumAnimals As Long
    Private _PeriodOutWeight As Single
    Private _PeriodInAgeDays As Integer
    Private _PeriodOutAgeDays As Integer
    Private _IntakePerHdPerPrdDM As Single
    Private _IntakePerHdPerPrdAsFed As Single
    Private _IntakePerGrpPerPrdDM As Single
    Private _IntakePerGrpPerPrdAsFed As Single
    Private _AnimalDaysPerGrpPerPrd As Single
    Private _TtlGainPerGrpPerPrd As Single
    Private _TtlGainPerGrpPerPrdVelbeno As Single
    Private _RecipeCostPerMetricTonDM As Single
    Private _RecipeCostPerMetricTonAsFed As Single
    Private _RecipeCostPerHdPerDay As Single
    Private _RecipeCostPerHdPerPrd As Single
    Private _RecipeCostPerGrpPerDay As Single
    Private _RecipeCostPerGrpPerPrd As Single
    ''' <summary>
    ''' These cost properties are filled by PerformSummaryCalcs through VB's generated
    ''' underscore-prefixed backing fields. They hold 0 until it runs and are not recalculated when
    ''' period inputs change.
    ''' </summary>
    Public Property YardageCostPerHdPerPrd As Single
    Public Property YardageCostPerGrpPerPrd As Single
    Public Property IntCostOnAnimalsPerHdPerPrd As Single
    Public Property IntCostOnAnimalsPerGrpPerPrd As Single
    Public Property IntCostOnFdAndOpsPerHdPerPrd As Single
    Public Property IntCostOnFdAndOpsPerGrpPerPrd As Single
    Public Property TruckingCostPerHdPerPrd As Single
    Public Property TruckingCostPerGrpPerPrd As Single
    Public Property ProcessingCostPerHdPerPrd As Single
    Public Property ProcessingCostPerGrpPerPrd As Single
    Public Property ImplantCostPerHdPerPrd As Single
    Public Property ImplantCostPerGrpPerPrd As Single
    Public Property SalesCostPerHdPerPrd As Single
    Public Property SalesCostPerGrpPerPrd As Single
    Public Property TtlFdAndOpsAndIntPerHdPerPrd As Single
    Public Property TtlFdAndOpsAndIntPerGrpPerPrd As Single
    Public Property PurchaseCostPerHdPerPrd As Single
    Public Property PurchaseCostPerGrpPerPrd As Single
    Private _PeriodFeedPerGainDM As Single
    Private _PeriodFeedPerGainAsFed As Single
    Private _PeriodFeedPerGainGrpVelbenoDM As Single
    Private _PeriodFeedPerGainGrpVelbenoAsFed As Single

    ' these properties call upon various subs
    ' they calculate values upon request
    ' note that they all are written to the DB in one single update
    Public Property PeriodID() As Long
        Get
            Return _PeriodID
        End Get
        Set(ByVal value As Long)
            _PeriodID = value
        End Set
    End Property

    Public Property GroupID() As Long
        Get
            Return _GroupID
        End Get
        Set(ByVal value As Long)
            _GroupID = value
        End Set
    End Property

    Public Property GroupName() As String
        Get
            Return _GroupName
        End Get
        Set(ByVal value As String)
            _GroupName = value
        End Set
    End Property

    Public Property GroupArrivalDate() As Date
        Get
            Return _GroupArrivalDate
        End Get
        Set(ByVal value As Date)
            _GroupArrivalDate = value
        End Set
    End Property

    Public Property PeriodName() As String
        Get
            Return _PeriodName
        End Get
        Set(ByVal value As String)
            _PeriodName = value
        End Set
    End Property

    Public Property PeriodStartDate() As Date
        Get
            Return _PeriodStartDate
        End Get
        Set(ByVal value As Date)
            _PeriodStartDate = value
        End Set
    End Property

    Public Property PeriodRecipeName() As String
        Get
            Return _PeriodRecipeName
        End Get
        Set(ByVal value As String)
            _PeriodRecipeName = value
        End Set
    End Property

    Public Property PeriodRecipe() As clsRecipe
        Get
            Return _PeriodRecipe
        End Get
        Set(ByVal value As clsRecipe)
            _PeriodRecipe = value
        End Set
    End Property

    Public Property LastUpdateDate() As Date
        Get
            Return _LastUpdateDate
        End Get
        Set(ByVal value As Date)
            _LastUpdateDate = value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property

    Public Property PeriodClosed() As Boolean
        Get
            Return _PeriodClosed
        End Get
        Set(ByVal value As Boolean)
            _PeriodClosed = value
        End Set
    End Property

    Public Property PeriodClosedDate() As Date
        Get
            Return _PeriodClosedDate
        End Get
        Set(ByVal value As Date)
            _PeriodClosedDate = value
        End Set
    End Property

    Public Property PurchaseInAgeDays() As Integer
        Get
            Return _PurchaseInAgeDays
        End Get
        Set(ByVal value As Integer)
            _PurchaseInAgeDays = value
        End Set
    End Property

    Public Property PeriodPen() As String
        Get
            Return _PeriodPen
        End Get
        Set(ByVal value As String)
            _PeriodPen = value
        End Set
    End Property

    Public Property PeriodDays() As Integer
        Get
            Return _PeriodDays
        End Get
        Set(ByVal value As Integer)
            _PeriodDays = value
        End Set
    End Property

    Public Property PeriodInWeight() As Single
        Get
            Return _PeriodInWeight
        End Get
        Set(ByVal value As Single)
            _PeriodInWeight = value
        End Set
    End Property

    Public Property PeriodInputtedADG() As Single
        Get
            Return _PeriodInputtedADG
        End Get
        Set(ByVal value As Single)
            _PeriodInputtedADG = value
        End Set
    End Property

    Public Property PeriodProjectedADG() As Single
        Get
            Return _PeriodProjectedADG
        End Get
        Set(ByVal value As Single)
            _PeriodProjectedADG = value
        End Set
    End Property

    ''' <summary>
    ''' The getter ignores whatever the setter stored and re-derives the value from ProgramMode on
    ''' each read: the inputted ADG in Accounting mode, otherwise the projected ADG. Out weight,
    ''' gain and feed-per-gain all read this property rather than the field, so they follow the
    ''' mode.
    ''' </summary>
    Public Property PeriodUsedADG() As Single
        Get
            If _ProgramMode = "Accounting" Then
                _PeriodUsedADG = _PeriodInputtedADG
            Else
                _PeriodUsedADG = _PeriodProjectedADG
            End If

            Return _PeriodUsedADG
        End Get
        Set(ByVal value As Single)
            _PeriodUsedADG = value
        End Set
    End Property

    Public Property PeriodDeathLossPerc() As Single
        Get
            Return _PeriodDeathLossPerc
        End Get
        Set(ByVal value As Single)
            _PeriodDeathLossPerc = value
        End Set
    End Property

    Public Property PeriodInputtedDMI() As Single
        Get
            Return _PeriodInputtedDMI
        End Get
        Set(ByVal value As Single)
            _PeriodInputtedDMI = value
        End Set
    End Property

    Public Property PeriodProjectedDMI() As Single
        Get
            Return _PeriodProjectedDMI
        End Get
        Set(ByVal value As Single)
            _PeriodProjectedDMI = value
        End Set
    End Property

    ''' <summary>
    ''' Same rule as PeriodUsedADG: Accounting mode uses the inputted DMI and any other mode the
    ''' projected DMI. A value written through the setter lasts only until the next read. Intake,
    ''' daily recipe cost and feed-per-gain all go through this getter.
    ''' </summary>
    Public Property PeriodUsedDMI() As Single
        Get
            If _ProgramMode = "Accounting" Then
                _PeriodUsedDMI = _PeriodInputtedDMI
            Else
                _PeriodUsedDMI = _PeriodProjectedDMI
            End If

            Return _PeriodUsedDMI
        End Get
        Set(ByVal value As Single)
            _PeriodUsedDMI = value
        End Set
    End Property

    Public Property PeriodAvgNEm() As Single
        Get
            Return _PeriodAvgNEm
        End Get
        Set(ByVal value As Single)
            _PeriodAvgNEm = value
        End Set
    End Property

    Public Property PeriodAvgNEg() As Single
        Get
            Return _PeriodAvgNEg
        End Get
        Set(ByVal value As Single)
            _PeriodAvgNEg = value
        End Set
    End Property

    Public Property PeriodStartNumAnimals() As Long
        Get
            Return _PeriodStartNumAnimals
        End Get
        Set(ByVal value As Long)
            _PeriodStartNumAnimals = value
        End Set
    End Property

    Public Property PeriodBCS9() As Single
        Get
            Return _PeriodBCS9
        End Get
        Set(ByVal value As Single)
            _PeriodBCS9 = value
        End Set
    End Property

    Public Property PeriodManualDMIAdj() As Single
        Get
            Return _PeriodManualDMIAdj
        End Get
        Set(ByVal value As Single)
            _PeriodManualDMIAdj = value
        End Set
    End Property

    Public Property PeriodManualEnvAdj() As Single
        Get
            Return _PeriodManualEnvAdj
        End Get
        Set(ByVal value As Single)
            _PeriodManualEnvAdj = value
        End Set
    End Property

    Public Property PeriodTemperature() As Single
        Get
            Return _PeriodTemperature
        End Get
        Set(ByVal value As Single)
            _PeriodTemperature = value
        End Set
    End Property

    Public Property PeriodWindSpeed() As Single
        Get
            Return _PeriodWindSpeed
        End Get
        Set(ByVal value As Single)
            _PeriodWindSpeed = value
        End Set
    End Property

    Public Property PeriodMudDepth() As Single
        Get
            Return _PeriodMudDepth
        End Get
        Set(value As Single)
            _PeriodMudDepth = value
        End Set
    End Property


    Public Property PeriodCoatCondition() As String
        Get
            Return _PeriodCoatCondition
        End Get
        Set(value As String)
            _PeriodCoatCondition = value
        End Set
    End Property

    Public Property PeriodHairDepth() As Single
        Get
            Return _PeriodHairDepth
        End Get
        Set(value As Single)
            _PeriodHairDepth = value
        End Set
    End Property

    Public Property ProgramMode() As String
        Get
            Return _ProgramMode
        End Get
        Set(value As String)
            _ProgramMode = value
        End Set
    End Property

    ''' <summary>
    ''' The end date is the last day of the period, inclusive, so one day less than PeriodDays is
    ''' added. A 10-day period starting on the 1st ends on the 10th, and a 1-day period ends on its
    ''' start date.
    ''' </summary>
    Public ReadOnly Property PeriodEndDate() As Date
        Get
            _PeriodEndDate = DateAdd(DateInterval.Day, _PeriodDays - 1, _PeriodStartDate)
            Return _PeriodEndDate
        End Get
    End Property

    ''' <summary>
    ''' Head count left after death loss, truncated toward zero by Fix: 100 head with a 2.5 percent
    ''' loss gives 100 × 0.975 = 97.5, reported as 97. Only the Velbeno gain uses this count; intake
    ''' and cost totals use the start count.
    ''' </summary>
    Public ReadOnly Property PeriodEndNumAnimals() As Long
        Get
            _PeriodEndNumAnimals = CInt(Fix(_PeriodStartNumAnimals * (1 - (_PeriodDeathLossPerc / 100.0!))))
            Return _PeriodEndNumAnimals
        End Get
    End Property

    ''' <summary>
    ''' In weight plus used ADG times days, e.g. 300 + 1.5 × 10 = 315.
    ''' </summary>
    Public ReadOnly Property PeriodOutWeight() As Single
        Get
            _PeriodOutWeight = _PeriodInWeight + PeriodUsedADG * PeriodDays
            Return _PeriodOutWeight
        End Get
    End Property

    ''' <summary>
    ''' Age at the period start is the purchase age plus the whole days between the group's arrival
    ''' and this period's start. Bought at 200 days and starting 30 days after arrival gives 230. A
    ''' start before arrival makes the day difference negative, and the week arguments have no
    ''' effect on a day count.
    ''' </summary>
    Public ReadOnly Property PeriodInAgeDays() As Integer
        Get
            _PeriodInAgeDays = _PurchaseInAgeDays + DateDiff(DateInterval.Day, _GroupArrivalDate, _PeriodStartDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Return _PeriodInAgeDays
        End Get
    End Property

    ''' <summary>
    ''' Age on the last day, inclusive like PeriodEndDate. Continuing the example, a 10-day period
    ''' gives 230 + 10 - 1 = 239.
    ''' </summary>
    Public ReadOnly Property PeriodOutAgeDays() As Integer
        Get
            _PeriodOutAgeDays = PeriodInAgeDays + _PeriodDays - 1
            Return _PeriodOutAgeDays
        End Get
    End Property

    ''' <summary>
    ''' Dry-matter intake per head over the whole period is the used DMI per day times days, e.g. 10
    ''' × 10 = 100.
    ''' </summary>
    Public ReadOnly Property IntakePerHdPerPrdDM() As Single
        Get
            _IntakePerHdPerPrdDM = PeriodUsedDMI * _PeriodDays
            Return _IntakePerHdPerPrdDM
        End Get
    End Property

    Public ReadOnly Property IntakePerHdPerPrdAsFed() As Single
        Get
            _PeriodRecipe.BuildWtdAvgNutrientValues() ' make sure the most recent recipe totals are used
            ' Converts dry matter to as-fed by dividing by the recipe's dry-matter fraction, so
            ' 100 DM at 80 percent DM is 100 / 0.8 = 125 as-fed. A recipe with no positive DM
            ' gives 0 instead of dividing by zero.
            If PeriodRecipe.DM > 0 Then
                _IntakePerHdPerPrdAsFed = IntakePerHdPerPrdDM / (PeriodRecipe.DM / 100.0!)
            Else
                _IntakePerHdPerPrdAsFed = 0
            End If
            Return _IntakePerHdPerPrdAsFed
        End Get
    End Property

    Public ReadOnly Property IntakePerGrpPerPrdDM() As Single
        Get
            ' Group totals scale by the start head count, so animals lost during the period still
            ' count for the full period's intake.
            _IntakePerGrpPerPrdDM = IntakePerHdPerPrdDM * _PeriodStartNumAnimals
            Return _IntakePerGrpPerPrdDM
        End Get
    End Property

    Public ReadOnly Property IntakePerGrpPerPrdAsFed() As Single
        Get
            _IntakePerGrpPerPrdAsFed = IntakePerHdPerPrdAsFed * _PeriodStartNumAnimals
            Return _IntakePerGrpPerPrdAsFed
        End Get
    End Property

    Public ReadOnly Property AnimalDaysPerGrpPerPrd() As Single
        Get
            ' Head-days for the group, e.g. 100 head × 10 days = 1000.
            _AnimalDaysPerGrpPerPrd = _PeriodStartNumAnimals * _PeriodDays
            Return _AnimalDaysPerGrpPerPrd
        End Get
    End Property

    ''' <summary>
    ''' Group gain from rates alone: used ADG × start head × days, e.g. 1.5 × 100 × 10 = 1500.
    ''' Deaths do not reduce it, unlike the Velbeno variant below.
    ''' </summary>
    Public ReadOnly Property TtlGainPerGrpPerPrd() As Single
        Get
            ' this uses the period out weight which is calculated as per weight gain of animals throughout the year
            ' Actual gains accrue to animals with a more aggressive and efficient metabolism
            ' In a perfect feedlot, all animals would gain at the same rate. This is not the case.
            ' Therefore, Actual gain/group/period is less than the theoretical value. We will overestimate feed costs
            ' if we use the program DMI value to calculate the estimated gain. Instead, we use the actual ADG observed at
            ' the feed yard to calculate expected gain per group per period - this gives a more accurate number
            ' some feed yards may wish to continue using the earlier values for gain calcs, so we will leave this calculation in
            ' for now.
            _TtlGainPerGrpPerPrd = PeriodUsedADG * PeriodStartNumAnimals * PeriodDays
            Return _TtlGainPerGrpPerPrd
        End Get
    End Property

    Public ReadOnly Property TtlGainPerGrpPerPrdVelbeno() As Single
        Get
            ' Gain as the change in total live weight: out weight times surviving head, minus in
            ' weight times start head. With the numbers above, 315 × 97 - 300 × 100 = 30555 -
            ' 30000 = 555. That is far below the rate-based 1500, because the dead animals'
            ' starting weight is subtracted with no matching out weight.
            _TtlGainPerGrpPerPrdVelbeno = (PeriodOutWeight * PeriodEndNumAnimals) - (PeriodInWeight * PeriodStartNumAnimals)
            Return _TtlGainPerGrpPerPrdVelbeno
        End Get
    End Property

    Public ReadOnly Property RecipeCostPerMetricTonDM() As Single
        Get
            ' TotalCost is given a quantity of dry matter, and 1000 prices one metric ton of it.
            ' Without a recipe the cost is 0.
            If Not IsNothing(_PeriodRecipe) Then
                _RecipeCostPerMetricTonDM = _PeriodRecipe.TotalCost(1000)
            Else
                _RecipeCostPerMetricTonDM = 0
            End If

            Return _RecipeCostPerMetricTonDM
        End Get
    End Property

    Public ReadOnly Property RecipeCostPerMetricTonAsFed() As Single
        Get
            If Not IsNothing(_PeriodRecipe) Then
                ' Nutrient values are rebuilt first so DM is current. A ton as-fed holds only
                ' DM/100 of a ton of dry matter, so at 80 percent DM this becomes TotalCost(800).
                _PeriodRecipe.BuildWtdAvgNutrientValues()
                _RecipeCostPerMetricTonAsFed = _PeriodRecipe.TotalCost(1000 * (_PeriodRecipe.DM / 100.0!))
            Else
                _RecipeCostPerMetricTonAsFed = 0
            End If

            Return _RecipeCostPerMetricTonAsFed
        End Get
    End Property

    Public ReadOnly Property RecipeCostPerHdPerDay() As Single
        Get
            If Not IsNothing(_PeriodRecipe) Then
                ' Daily feed cost per head is the recipe priced at the used DMI, so it follows
                ' ProgramMode just as intake does.
                _RecipeCostPerHdPerDay = _PeriodRecipe.TotalCost(PeriodUsedDMI)
            Else
                _RecipeCostPerHdPerDay = 0
            End If

            Return _RecipeCostPerHdPerDay
        End Get
    End Property


    Public ReadOnly Property RecipeCostPerHdPerPrd() As Single
        Get
            ' The scaled costs chain off the daily per-head cost: per head per period multiplies
            ' by days, per group per day by start head count, and per group per period by both.
            ' For example, 2.00 × 10 × 100 = 2000.
            _RecipeCostPerHdPerPrd = RecipeCostPerHdPerDay * _PeriodDays
            Return _RecipeCostPerHdPerPrd
        End Get
    End Property

    Public ReadOnly Property RecipeCostPerGrpPerDay() As Single
        Get
            _RecipeCostPerGrpPerDay = RecipeCostPerHdPerDay * _PeriodStartNumAnimals
            Return _RecipeCostPerGrpPerDay
        End Get
    End Property

    Public ReadOnly Property RecipeCostPerGrpPerPrd() As Single
        Get
            _RecipeCostPerGrpPerPrd = RecipeCostPerGrpPerDay * _PeriodDays
            Return _RecipeCostPerGrpPerPrd
        End Get
    End Property


    Public ReadOnly Property PeriodFeedPerGainDM() As Single
        Get
            ' Feed-to-gain on dry matter is DMI over ADG, e.g. 10 / 1.5 ≈ 6.67. Zero ADG returns 0
            ' rather than dividing by zero, and a negative ADG gives a negative ratio.
            If PeriodUsedADG = 0 Then
                _PeriodFeedPerGainDM = 0
            Else
                _PeriodFeedPerGainDM = PeriodUsedDMI / PeriodUsedADG
            End If
            Return _PeriodFeedPerGainDM
        End Get
    End Property

    Public ReadOnly Property PeriodFeedPerGainAsFed() As Single
        Get
            ' The as-fed ratio divides the DM ratio by the recipe's DM fraction, e.g. 6.67 / 0.8 ≈
            ' 8.33, and DM of zero or below returns 0. Unlike IntakePerHdPerPrdAsFed, this does
            ' not rebuild the recipe's nutrient values first; it reads DM as the recipe currently
            ' holds it.
            Dim DM As Single = PeriodRecipe.DM
            If DM <= 0 Then
                _PeriodFeedPerGainAsFed = 0
            Else
                _PeriodFeedPerGainAsFed = PeriodFeedPerGainDM / (DM / 100.0!)
            End If
            Return _PeriodFeedPerGainAsFed
        End Get
    End Property



    Public ReadOnly Property PeriodFeedPerGainGrpVelbenoDM() As Single
        Get
            ' Group feed-to-gain against the live-weight gain. With the example, group DM intake
            ' of 10 × 10 × 100 = 10000 over a Velbeno gain of 555 gives about 18.0. A zero gain
            ' returns 0.
            If TtlGainPerGrpPerPrdVelbeno = 0 Then
                _PeriodFeedPerGainGrpVelbenoDM = 0
            Else
                _PeriodFeedPerGainGrpVelbenoDM = IntakePerGrpPerPrdDM / TtlGainPerGrpPerPrdVelbeno
            End If
            Return _PeriodFeedPerGainGrpVelbenoDM
        End Get
    End Property

    Public ReadOnly Property PeriodFeedPerGainVelbenoAsFed() As Single
        Get
            ' Same DM-fraction conversion for the group Velbeno ratio: 18.0 / 0.8 ≈ 22.5, and
            ' non-positive DM returns 0.
            Dim DM As Single = PeriodRecipe.DM
            If DM <= 0 Then
                _PeriodFeedPerGainGrpVelbenoAsFed = 0
            Else
                _PeriodFeedPerGainGrpVelbenoAsFed = PeriodFeedPerGainGrpVelbenoDM / (DM / 100.0!)
            End If
            Return _PeriodFeedPerGainGrpVelbenoAsFed
        End Get
    End Property

    ''' <summary>
    ''' Creates a period with placeholder inputs so every derived property can be read at once. The
    ''' placeholders are one day, one head, weight 1, ADG 0.1, DMI 1, no death loss and an empty
    ''' recipe. PeriodID stays 0 and the group fields stay unset until the caller fills them.
    ''' </summary>
    Public Sub New(ByVal PeriodName As String, ByVal PeriodStartDate As Date)
        _PeriodName = PeriodName
        _PeriodStartDate = PeriodStartDate
        _PeriodClosed = False
        ' A fixed placeholder closed date marks a period that has not been closed.
        _PeriodClosedDate = #1/1/1900#
        _PeriodDays = 1
        _PeriodRecipe = New clsRecipe("Empty Recipe", "")
        _LastUpdateDate = Now()
        _Notes = ""
        _PurchaseInAgeDays = 1
        _PeriodDays = 1
        _PeriodInWeight = 1
        _PeriodInputtedADG = 0.1
        _PeriodProjectedADG = 0.1
        ' Accounting mode makes the used ADG and DMI follow the inputted values, which are set
        ' equal to the projected ones here.
        _ProgramMode = "Accounting"
        _PeriodUsedADG = 0.1
        _PeriodDeathLossPerc = 0
        _PeriodInputtedDMI = 1
        _PeriodProjectedDMI = 1
        _PeriodUsedDMI = 1
        _PeriodStartNumAnimals = 1
        _PeriodBCS9 = 5
        _PeriodManualDMIAdj = 0.0
        _PeriodManualEnvAdj = 0.0
        _PeriodTemperature = 20
        _PeriodWindSpeed = 0
        _PeriodMudDepth = 0
        _PeriodCoatCondition = "Clean and Dry"
        _PeriodHairDepth = 0

    End Sub

    ''' <summary>
    ''' Copies another period's inputs into a new object, and an empty newName keeps the source
    ''' name. The closed flag and closed date are not copied, so the copy starts open with a default
    ''' closed date. The cost properties start at 0 until PerformSummaryCalcs runs.
    ''' </summary>
    Public Sub New(ByVal ExistingPeriod As clsPeriods, Optional ByVal newName As String = "")
        If newName = "" Then newName = ExistingPeriod.PeriodName

        With ExistingPeriod
            ' The copy carries the source's group link, but is a new period: it has no PeriodID
            ' until DBAddPeriod stores it, so saving the group cannot write it over the source.
            _PeriodID = -1
            _GroupID = .GroupID
            _GroupName = .GroupName
            _GroupArrivalDate = .GroupArrivalDate
            _PeriodName = newName
            _PeriodStartDate = .PeriodStartDate
            _PeriodRecipeName = .PeriodRecipeName
            ' The copy gets its own clsRecipe built from the source's recipe instead of sharing
            ' the source's reference. A source with no recipe gets an empty one.
            If Not IsNothing(.PeriodRecipe) Then
                _PeriodRecipe = New clsRecipe(.PeriodRecipe, .PeriodRecipeName)
            Else
                _PeriodRecipe = New clsRecipe("Empty Recipe", "")
            End If

            _LastUpdateDate = Now()
            _Notes = .Notes

            _PurchaseInAgeDays = .PurchaseInAgeDays
            _PeriodPen = .PeriodPen
            _PeriodDays = .PeriodDays
            _PeriodInWeight = .PeriodInWeight
            _PeriodInputtedADG = .PeriodInputtedADG
            _PeriodProjectedADG = .PeriodProjectedADG
            _ProgramMode = .ProgramMode
            ' Reading .PeriodUsedADG and .PeriodUsedDMI goes through the source's getters, so the
            ' copied used values are the ones its ProgramMode selects.
            _PeriodUsedADG = .PeriodUsedADG
            _PeriodDeathLossPerc = .PeriodDeathLossPerc
            _PeriodInputtedDMI = .PeriodInputtedDMI
            _PeriodProjectedDMI = .PeriodProjectedDMI
            _PeriodUsedDMI = .PeriodUsedDMI
            _PeriodStartNumAnimals = .PeriodStartNumAnimals
            _PeriodBCS9 = .PeriodBCS9
            _PeriodManualDMIAdj = .PeriodManualDMIAdj
            _PeriodManualEnvAdj = .PeriodManualEnvAdj

            _PeriodTemperature = .PeriodTemperature
            _PeriodWindSpeed = .PeriodWindSpeed
            _PeriodMudDepth = .PeriodMudDepth
            _PeriodCoatCondition = .PeriodCoatCondition
            _PeriodHairDepth = .PeriodHairDepth

        End With
    End Sub

    ''' <summary>
    ''' Overwrites the five environment readings with the template's values for a single date; the
    ''' previous values are not kept.
    ''' </summary>
    Public Sub ApplyEnvTemplate(ByVal Env As clsEnvironment, ByVal DesiredDate As Date)

        _PeriodTemperature = Env.GetTempOnDate(DesiredDate)
        _PeriodWindSpeed = Env.GetWindSpdOnDate(DesiredDate)
        _PeriodMudDepth = Env.GetMudDepthOnDate(DesiredDate)
        _PeriodCoatCondition = Env.GetCoatCondOnDate(DesiredDate)
        _PeriodHairDepth = Env.GetHairDepthOnDate(DesiredDate)
    End Sub

    ''' <summary>
    ''' The monthly template is queried with a text key per reading. The overloads differ in whether
    ''' they select one date, a span of days from a start date, or a minute index.
    ''' </summary>
    Public Sub ApplyMonthlyEnvTemplate(ByVal Env As clsMonthly_ENV_Template, ByVal DesiredDate As Date)

        _PeriodTemperature = Env.GetEnvDataOnDate("Temp", DesiredDate)
        _PeriodWindSpeed = Env.GetEnvDataOnDate("Wind Speed", DesiredDate)
        _PeriodMudDepth = Env.GetEnvDataOnDate("Mud Depth", DesiredDate)
        _PeriodCoatCondition = Env.GetEnvDataOnDate("Coat Condition", DesiredDate)
        _PeriodHairDepth = Env.GetEnvDataOnDate("Hair Depth", DesiredDate)
    End Sub
    ''' <summary>
    ''' Asks the template for each reading over the span that begins at PeriodStartDate and lasts
    ''' PeriodDays. These parameters shadow the properties of the same names, so the stored start
    ''' date and length are used only if the caller passes them.
    ''' </summary>
    Public Sub ApplyMonthlyEnvTemplate(ByVal Env As clsMonthly_ENV_Template, ByVal PeriodStartDate As Date, ByVal PeriodDays As Integer)

        _PeriodTemperature = Env.GetEnvDataForPeriod("Temp", PeriodStartDate, PeriodDays)
        _PeriodWindSpeed = Env.GetEnvDataForPeriod("Wind Speed", PeriodStartDate, PeriodDays)
        _PeriodMudDepth = Env.GetEnvDataForPeriod("Mud Depth", PeriodStartDate, PeriodDays)
        _PeriodCoatCondition = Env.GetEnvDataForPeriod("Coat Condition", PeriodStartDate, PeriodDays)
        _PeriodHairDepth = Env.GetEnvDataForPeriod("Hair Depth", PeriodStartDate, PeriodDays)
    End Sub
    ''' <summary>
    ''' The same five readings, keyed by a minute index instead of a date.
    ''' </summary>
    Public Sub ApplyMonthlyEnvTemplate(ByVal Env As clsMonthly_ENV_Template, ByVal DesiredMinute As Long)

        _PeriodTemperature = Env.GetEnvDataOnDate("Temp", DesiredMinute)
        _PeriodWindSpeed = Env.GetEnvDataOnDate("Wind Speed", DesiredMinute)
        _PeriodMudDepth = Env.GetEnvDataOnDate("Mud Depth", DesiredMinute)
        _PeriodCoatCondition = Env.GetEnvDataOnDate("Coat Condition", DesiredMinute)
        _PeriodHairDepth = Env.GetEnvDataOnDate("Hair Depth", DesiredMinute)
    End Sub
    Public Sub TestGetEnvDataOnDate(ByVal Env As clsMonthly_ENV_Template)
        Dim DateArr(400) As Date
        Dim MatchingVal As Single
        Dim TestVal As Single

        Dim StartVal As Single = Env.Temp(11)
        Dim EndVal As Single = Env.Temp(0)
        Dim TestEndVal As Single = Env.Temp(1)
        Dim TotalVal As Single = EndVal - StartVal
        Dim MatchingVal2 As Single

        ' do for period 1
        For Days As Integer = 0 To 380
            DateArr(Days) = DateAdd(DateInterval.Day, Days, #1/1/2015#)
            TestVal = Env.GetEnvDataOnDate("Temp", DateArr(Days))
            MatchingVal2 = ((TestVal - StartVal) / TotalVal)

            If DatePart(DateInterval.Day, DateArr(Days), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 15 Then
            End If

        Next


    End Sub
    ''' <summary>
    ''' Spreads the cattle group's cost totals over this period in proportion to its share of the
    ''' group's days, and stores the results in the cost properties. Recipe cost is computed live,
    ''' so the totals reflect the recipe and used DMI at the moment of the call. Call it again after
    ''' changing period inputs.
    ''' </summary>
    Public Sub PerformSummaryCalcs(ByVal CG As clsCattleGroup)
        ' first, check if the total days is -1 because it was never computed
        ' if it has been, (the value will be zero or greater)
        ' we will compute the numbers
        ' otherwise, the cost per head will be zero
        If CG.CalcTtlDaysInPeriods >= 0 Then
            ' Share of the group's days: a 10-day period in a 100-day group gives 0.1, and each
            ' group total below is multiplied by it.
            Dim PeriodPercOfGrpDays As Single = _PeriodDays / CG.CalcTtlDaysInPeriods


            '  Yardage
            _YardageCostPerHdPerPrd = CG.YardageFee * _PeriodDays
            ' Yardage is not allocated by share. It is the per-head fee times this period's days,
            ' then times the start head count, e.g. 0.50 × 10 × 100 = 500.
            _YardageCostPerGrpPerPrd = _YardageCostPerHdPerPrd * _PeriodStartNumAnimals

            ' Interest on Animals
            _IntCostOnAnimalsPerGrpPerPrd = CG.CalcTtlIntOnAnimals * PeriodPercOfGrpDays
            ' Per-head figures divide the group share by different counts. Interest on animals,
            ' processing, implants and purchase use the number purchased, while interest on feed
            ' and operations, trucking and sales use the number sold. For example, 5000 of
            ' trucking × 0.1 = 500, and 500 over 95 sold is about 5.26 per head.
            _IntCostOnAnimalsPerHdPerPrd = _IntCostOnAnimalsPerGrpPerPrd / CG.NumAnimalsPurchased

            ' Interest on Feed and Operations
            _IntCostOnFdAndOpsPerGrpPerPrd = CG.CalcTtlIntOnFeedAndOps * PeriodPercOfGrpDays
            _IntCostOnFdAndOpsPerHdPerPrd = _IntCostOnFdAndOpsPerGrpPerPrd / CG.CalcNumAnimalsSold

            ' Trucking
            _TruckingCostPerGrpPerPrd = CG.CalcTtlTruckingFee * PeriodPercOfGrpDays
            _TruckingCostPerHdPerPrd = _TruckingCostPerGrpPerPrd / CG.CalcNumAnimalsSold

            ' Processing
            _ProcessingCostPerGrpPerPrd = CG.CalcTtlProcessingInFee * PeriodPercOfGrpDays
            _ProcessingCostPerHdPerPrd = _ProcessingCostPerGrpPerPrd / CG.NumAnimalsPurchased

            ' Implants
            _ImplantCostPerGrpPerPrd = CG.CalcTtlImplantCost * PeriodPercOfGrpDays
            _ImplantCostPerHdPerPrd = _ImplantCostPerGrpPerPrd / CG.NumAnimalsPurchased

            ' Sales
            _SalesCostPerGrpPerPrd = CG.CalcTtlSalesCost * PeriodPercOfGrpDays
            _SalesCostPerHdPerPrd = _SalesCostPerGrpPerPrd / CG.CalcNumAnimalsSold

            ' Other calculations
            _TtlFdAndOpsAndIntPerHdPerPrd = RecipeCostPerHdPerPrd + _YardageCostPerHdPerPrd + _IntCostOnAnimalsPerHdPerPrd + _IntCostOnFdAndOpsPerHdPerPrd + _TruckingCostPerHdPerPrd + _ProcessingCostPerHdPerPrd + _ImplantCostPerHdPerPrd + _SalesCostPerHdPerPrd
            ' The totals add the live recipe cost for the period to the seven allocated costs.
            ' Purchase cost is computed afterwards and kept out of these totals.
            _TtlFdAndOpsAndIntPerGrpPerPrd = RecipeCostPerGrpPerPrd + _YardageCostPerGrpPerPrd + _IntCostOnAnimalsPerGrpPerPrd + _IntCostOnFdAndOpsPerGrpPerPrd + _TruckingCostPerGrpPerPrd + _ProcessingCostPerGrpPerPrd + _ImplantCostPerGrpPerPrd + _SalesCostPerGrpPerPrd

            ' Purchases
            _PurchaseCostPerGrpPerPrd = CG.CalcTtlPurchasePrice * PeriodPercOfGrpDays
            ' Purchase price is spread over the period by share of days, and per head over the
            ' number purchased, like interest on animals.
            _PurchaseCostPerHdPerPrd = _PurchaseCostPerGrpPerPrd / CG.NumAnimalsPurchased

        Else
            ' Every stored cost is reset to 0 here, so results from an earlier call do not linger
            ' when the group's day total is missing.
            _YardageCostPerHdPerPrd = 0
            _YardageCostPerGrpPerPrd = 0
            _IntCostOnAnimalsPerHdPerPrd = 0
            _IntCostOnAnimalsPerGrpPerPrd = 0
            _IntCostOnFdAndOpsPerGrpPerPrd = 0
            _IntCostOnFdAndOpsPerHdPerPrd = 0
            _TruckingCostPerGrpPerPrd = 0
            _TruckingCostPerHdPerPrd = 0
            _ProcessingCostPerGrpPerPrd = 0
            _ProcessingCostPerHdPerPrd = 0
            _ImplantCostPerHdPerPrd = 0
            _ImplantCostPerGrpPerPrd = 0
            _SalesCostPerHdPerPrd = 0
            _SalesCostPerGrpPerPrd = 0
            _TtlFdAndOpsAndIntPerHdPerPrd = 0
            _TtlFdAndOpsAndIntPerGrpPerPrd = 0
            _PurchaseCostPerHdPerPrd = 0
            _PurchaseCostPerGrpPerPrd = 0
        End If
    End Sub

End Class
