''' <summary>
''' This Feed class defines the feed and associated data for an existing period of a feedgroup with which it is associated.
''' </summary>
Public Class clsPeriodFeeds

    ''' <summary>
    ''' This is the DM value reported when the period has no recipe; see
    ''' BuildPeriodWtdAvgNutrientValues.
    ''' </summary>
    Private Const DMNOTDEFINEDVALUE As Double = 0.1

    Private _PeriodID As Long
    Private _GroupID As Long

    Private _GroupName As String
    Private _GroupArrivalDate As Date

    Private _PeriodName As String
    Private _PeriodStartDate As Date

    Private _PeriodRecipeName As String 'this is the name of the recipe in recipe table
    Private _PeriodRecipe As clsRecipe 'this is the instance of the recipe for the group period
    Private _PeriodDays As Integer

    Private _PeriodStartNumAnimals As Long
    Private _PeriodEndNumAnimals As Long

    Private _PeriodInputtedDMI As Single
    Private _PeriodUsedDMI As Single

    'Nutrient class data
    Private _DM As Single
    Private _NEm As Single
    Private _NEg As Single
    Private _CP As Single
    Private _EE As Single
    Private _Ca As Single
    Private _P As Single
    Private _CoProduct As Single

    Public ProFeedID As New List(Of String)
    Public FLFeedID As New List(Of Long)

    Public perDM As New List(Of Single)
    Public perAsFed As New List(Of Single)
    Public DMFedPerHdPerDay As New List(Of Single)
    Public AsFedPerHdPerDay As New List(Of Single)
    Public CostPerHdPerDay As New List(Of Single)
    Public DMFedPerGrpPerDay As New List(Of Single)
    Public AsFedPerGrpPerDay As New List(Of Single)
    Public CostPerGrpPerDay As New List(Of Single)
    Public DMFedPerGrpPerPeriod As New List(Of Single)
    Public AsFedPerGrpPerPeriod As New List(Of Single)
    Public CostPerGrpPerPeriod As New List(Of Single)
    Public TotalDMFedPerGrpPerPeriod As Single
    Public TotalAsFedPerGrpPerPeriod As Single
    Public TotalCostPerGrpPerPeriod As Single
    Public TotalperDM As Single
    Public TotalperAsFed As Single


    Public Property PeriodID As Long
        Get
            Return _PeriodID
        End Get
        Set(ByVal value As Long)
            _PeriodID = value
        End Set
    End Property

    Public Property GroupID As Long
        Get
            Return _GroupID
        End Get
        Set(ByVal value As Long)
            _GroupID = value
        End Set
    End Property

    Public Property GroupName As String
        Get
            Return _GroupName
        End Get
        Set(ByVal value As String)
            _GroupName = value
        End Set
    End Property
    Public Property GroupArrivalDate As Date
        Get
            Return _GroupArrivalDate
        End Get
        Set(ByVal value As Date)
            _GroupArrivalDate = value
        End Set
    End Property
    ''' <summary>
    ''' Name of the period that has to be unique within the feedgroup
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PeriodName As String
        Get
            Return _PeriodName
        End Get
        Set(ByVal value As String)
            _PeriodName = value
        End Set
    End Property
    ''' <summary>
    ''' Start date of the feedgroup's period
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PeriodStartDate As Date
        Get
            Return _PeriodStartDate
        End Get
        Set(ByVal value As Date)
            _PeriodStartDate = value
        End Set
    End Property
    ''' <summary>
    ''' The name of the recipe in recipe table
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PeriodRecipeName As String
        Get
            Return _PeriodRecipeName
        End Get
        Set(ByVal value As String)
            _PeriodRecipeName = value
        End Set
    End Property
    ''' <summary>
    ''' This recipe instance is used for the period and enables retrieval and modification of period recipe data 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PeriodRecipe As clsRecipe
        Get
            Return _PeriodRecipe
        End Get
        Set(ByVal value As clsRecipe)
            If Not IsNothing(value) Then
                ' Assigning through this setter stores a new clsRecipe built from the given one
                ' rather than the caller's instance, so later edits go to the period's own recipe.
                _PeriodRecipe = New clsRecipe(value, value.Name)
            Else
                ' A Nothing recipe is replaced with an empty one, so after any assignment through
                ' this setter the getter does not return Nothing.
                _PeriodRecipe = New clsRecipe(RM.GetString("Empty Recipe"), "")
            End If
        End Set
    End Property
    Public Property PeriodDays As Integer
        Get
            Return _PeriodDays
        End Get
        Set(ByVal value As Integer)
            _PeriodDays = value
        End Set
    End Property
    ''' <summary>
    ''' The number of animals at the start of a period
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PeriodStartNumAnimals As Long
        Get
            Return _PeriodStartNumAnimals
        End Get
        Set(ByVal value As Long)
            _PeriodStartNumAnimals = value
        End Set
    End Property
    ''' <summary>
    ''' The number of animals at the end of a period 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PeriodEndNumAnimals As Long
        Get
            Return _PeriodEndNumAnimals
        End Get
        Set(ByVal value As Long)
            _PeriodEndNumAnimals = value
        End Set
    End Property
    ''' <summary>
    ''' The intake value that the client inputted prior to calculating this amount is recorded in this property.  The PeriodinputtedDMI times the number of animals in a group + the remains of feed remaining in the bunk from the prior day determines  how much reciple/TMR is delivered to each group.  
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PeriodInputtedDMI As Single
        Get
            Return _PeriodInputtedDMI
        End Get
        Set(ByVal value As Single)
            _PeriodInputtedDMI = value
        End Set
    End Property
    ''' <summary>
    ''' The component is the actual DMI used at the end of a period.  This value considers the prior day's remains and carryover of feed in the bunk.  
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PeriodUsedDMI As Single
        Get
            Return _PeriodUsedDMI
        End Get
        Set(ByVal value As Single)
            _PeriodUsedDMI = value
        End Set
    End Property

    ''' <summary>
    ''' Weighted average TMR Dry Matter (DM) % of the feeds of the group's recipe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DM As Single
        Get
            Return _DM
        End Get
    End Property
    ''' <summary>
    ''' Weighted average Net Energy to Maintain (NEm) % of the feeds of the group's recipe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NEm As Single
        Get
            Return _NEm
        End Get
    End Property
    ''' <summary>
    ''' Weighted average Net Energy for Gain (NEg) % of the feeds of the group's recipe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NEg As Single
        Get
            Return _NEg
        End Get
    End Property
    ''' <summary>
    ''' Weighted average Crude Protein (CP) % of the feeds of the group's recipe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CP As Single
        Get
            Return _CP
        End Get
    End Property
    ''' <summary>
    ''' Weighted average Crude Fat (EE) % of the feeds of the group's recipe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property EE As Single
        Get
            Return _EE
        End Get
    End Property
    ''' <summary>
    ''' Weighted average Calcium (Ca) % of the feeds of the group's recipe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Ca As Single
        Get
            Return _Ca
        End Get
    End Property
    ''' <summary>
    ''' Weighted average Phosphorus (P) % of the feeds of the group's recipe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property P As Single
        Get
            Return _P
        End Get
    End Property
    ''' <summary>
    ''' Weighted average CoProduct % of the feeds of the group's recipe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CoProduct As Single
        Get
            Return _CoProduct
        End Get
    End Property
    ' This method creates a clsPeriodFeeds from the values of an existing clsPeriods
    Sub New(ExistingPeriod As clsPeriods, GrpProFeedIDs As List(Of String), Optional ProgMode As String = "Accounting")
        ' Only an empty value or "Accounting" gives Accounting mode. Any other text, including a
        ' misspelling, gives Projection.
        If String.IsNullOrEmpty(ProgMode) = True Or ProgMode = "Accounting" Then
            ProgMode = "Accounting"
        Else
            ProgMode = "Projection"
        End If
        With ExistingPeriod
            'Assign the value according to the property that the interface has
            _PeriodID = .PeriodID
            _GroupID = .GroupID

            _GroupName = .GroupName
            _GroupArrivalDate = .GroupArrivalDate

            _PeriodName = .PeriodName
            _PeriodStartDate = .PeriodStartDate

            _PeriodRecipeName = .PeriodRecipeName
            ' This writes the field directly and skips the setter, so the Nothing replacement
            ' above does not apply. BuildPeriodFeedData below calls into PeriodRecipe for every
            ' feed ID, so the source period needs a recipe here.
            _PeriodRecipe = .PeriodRecipe
            _PeriodDays = .PeriodDays

            _PeriodStartNumAnimals = .PeriodStartNumAnimals
            _PeriodEndNumAnimals = .PeriodEndNumAnimals

            _PeriodInputtedDMI = .PeriodInputtedDMI
            ' The mode is applied to the source period before its PeriodUsedDMI is read on the
            ' next line. Keep this order so the DMI is taken after the mode is set.
            .ProgramMode = ProgMode
            _PeriodUsedDMI = .PeriodUsedDMI
        End With

        ' This stores a reference to the caller's list rather than a copy. The per-feed lists
        ' below follow its order, one entry per ID.
        ProFeedID = GrpProFeedIDs

        ' Feed amounts must be built before the nutrient averages, and both depend on the recipe
        ' and head counts set above.
        BuildPeriodFeedData(ProFeedID, _PeriodUsedDMI)

        BuildPeriodWtdAvgNutrientValues()
    End Sub
    ' This method gets the feed DM, then uses it to calculate each feed DM fed
    Private Sub BuildPeriodFeedData(ByVal GrpProFeedIDs As List(Of String),
                                    Optional DMI As Single = 0)
        Dim UsedDMI As Single

        ' A DMI of zero means none was given, so the period's used DMI is taken instead. Passing
        ' _PeriodUsedDMI explicitly gives the same result.
        If DMI = 0 Then
            UsedDMI = _PeriodUsedDMI
        Else
            UsedDMI = DMI
        End If

        ' Only the totals are reset here; the per-feed lists are appended to and never cleared.
        ' Index i of every list matches feed ID i only if this runs once per instance.
        TotalperDM = 0
        TotalperAsFed = 0
        TotalCostPerGrpPerPeriod = 0
        TotalDMFedPerGrpPerPeriod = 0
        TotalAsFedPerGrpPerPeriod = 0
        Dim TempperDMValue As Single
        Dim TempAsFedValue As Single

        ' Each feed ID adds exactly one entry to every list, with zeros when the recipe lacks that
        ' feed. This keeps all lists the same length and aligned with ProFeedID.
        For Each feedID In GrpProFeedIDs
            'workaround for group feed issue.  This class only works OK if a
            'group includes the feed instance.  Automatically including the feed instance in a group
            'after it has been added to a recipe is a convenient user enhancement
            If PeriodRecipe.ContainsFeed(feedID) Then
                TempperDMValue = PeriodRecipe.perDM(feedID)
                perDM.Add(TempperDMValue)
                TempAsFedValue = PeriodRecipe.perAsFed(feedID)
                perAsFed.Add(TempAsFedValue)
                DMFedPerHdPerDay.Add(PeriodRecipe.Get_DMamt(feedID, UsedDMI))
                AsFedPerHdPerDay.Add(PeriodRecipe.Get_AFamt(feedID, UsedDMI))
                ' Cost is priced on the as-fed amount, not the dry-matter amount.
                CostPerHdPerDay.Add(PeriodRecipe.Cost(feedID, AsFedPerHdPerDay.Last))
                ' Group figures use the head count at the start of the period for every day. For
                ' example, 2.5 DM per head per day with 100 head gives 250 per day, and over 30
                ' days gives 7500 for the period.
                DMFedPerGrpPerDay.Add(DMFedPerHdPerDay.Last * _PeriodStartNumAnimals)
                AsFedPerGrpPerDay.Add(AsFedPerHdPerDay.Last * _PeriodStartNumAnimals)
                CostPerGrpPerDay.Add(CostPerHdPerDay.Last * _PeriodStartNumAnimals)
                DMFedPerGrpPerPeriod.Add(DMFedPerGrpPerDay.Last * _PeriodDays)
                AsFedPerGrpPerPeriod.Add(AsFedPerGrpPerDay.Last * _PeriodDays)
                CostPerGrpPerPeriod.Add(CostPerGrpPerDay.Last * _PeriodDays)
            Else
                ' The temporary shares are zeroed so that the totals below do not reuse the
                ' previous feed's values.
                TempperDMValue = 0.0
                perDM.Add(0)
                TempAsFedValue = 0.0
                perAsFed.Add(0)
                DMFedPerHdPerDay.Add(0)
                AsFedPerHdPerDay.Add(0)
                CostPerHdPerDay.Add(0)
                DMFedPerGrpPerDay.Add(0)
                AsFedPerGrpPerDay.Add(0)
                CostPerGrpPerDay.Add(0)
                DMFedPerGrpPerPeriod.Add(0)
                AsFedPerGrpPerPeriod.Add(0)
                CostPerGrpPerPeriod.Add(0)
            End If
            ' Totals are summed after the If, so feeds missing from the recipe add zero to each
            ' total.
            TotalperDM = TotalperDM + TempperDMValue
            TotalperAsFed = TotalperAsFed + TempAsFedValue
            TotalDMFedPerGrpPerPeriod += DMFedPerGrpPerPeriod.Last
            TotalAsFedPerGrpPerPeriod = TotalAsFedPerGrpPerPeriod + AsFedPerGrpPerPeriod.Last
            TotalCostPerGrpPerPeriod += CostPerGrpPerPeriod.Last
        Next


    End Sub
    'This method sets nutrient values according to the recipe associated with the group's period
    Public Sub BuildPeriodWtdAvgNutrientValues()
        If Not IsNothing(_PeriodRecipe) Then
            ' The recipe's averages are rebuilt before they are read, so these values reflect its
            ' current feeds.
            _PeriodRecipe.BuildWtdAvgNutrientValues()
            _DM = _PeriodRecipe.DM
            _CP = _PeriodRecipe.CP
            _EE = _PeriodRecipe.EE
            _NEm = _PeriodRecipe.NEm
            _NEg = _PeriodRecipe.NEg
            _Ca = _PeriodRecipe.Ca
            _P = _PeriodRecipe.P
            _CoProduct = _PeriodRecipe.CoProduct
        Else
            ' Without a recipe, DM falls back to DMNOTDEFINEDVALUE instead of zero, while every
            ' other nutrient is zero.
            _DM = DMNOTDEFINEDVALUE
            _CP = 0
            _EE = 0
            _NEm = 0
            _NEg = 0
            _Ca = 0
            _P = 0
            _CoProduct = 0
        End If
    End Sub

End Class
