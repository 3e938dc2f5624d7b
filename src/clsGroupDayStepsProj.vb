Option Strict Off
Option Explicit On

''' <summary>
''' Day values are held in parallel arrays indexed by day step, with row 1 as the arrival day.
''' Period summaries are indexed by 0-based period position, and the group totals follow them.
''' </summary>
Public Class clsGroupDayStepsProj


    'Public variables used by clsGroupDayStepsProj

    Private Const DEFMAXNUMDAYS As Integer = 450
    ''' <summary>
    ''' Summary arrays declared with this bound hold indices 0 to 20, one per period by position, so
    ''' at most 21 periods fit.
    ''' </summary>
    Private Const DEFMAXNUMPERIODS As Integer = 20

    Public DayStepsName As String
    Public GroupID As Long
    Public GroupName As String
    Public GroupArrivalDate As Date
    Public TtlDaysInPeriods As Integer

    ''' <summary>
    ''' Number of day rows; the full export reads rows 1 to Count.
    ''' </summary>
    Public Count As Integer

    'Group Arrays - these are only used when calculating the summary Day Step Table for the animal group
    Public StepDate(DEFMAXNUMDAYS) As Date 'Keeps track of "Today's" date at each Day Step

    ''' <summary>
    ''' Period fields are filled for rows 1 onward; each day also writes some values into the
    ''' following row.
    ''' </summary>
    Public PeriodID(DEFMAXNUMDAYS) As Long
    Public PeriodName(DEFMAXNUMDAYS) As String
    Public PeriodStartDate(DEFMAXNUMDAYS) As Date
    Public PeriodRecipe(DEFMAXNUMDAYS) As String

    Public AgeDays(DEFMAXNUMDAYS) As Integer

    Public BodyWeight(DEFMAXNUMDAYS) As Single
    Public InputtedDMI(DEFMAXNUMDAYS) As Single  'Internal DMI based on the inputs of a period
    Public UsedDMI(DEFMAXNUMDAYS) As Single  'The DMI used in the daily calculations
    Public InputtedADG(DEFMAXNUMDAYS) As Single
    Public UsedADG(DEFMAXNUMDAYS) As Single
    Public DietNEmConc(DEFMAXNUMDAYS) As Single
    Public DietNEgConc(DEFMAXNUMDAYS) As Single
    Public DietNEmTotal(DEFMAXNUMDAYS) As Single
    Public DietNEgTotal(DEFMAXNUMDAYS) As Single
    Public MaintReqNRC84(DEFMAXNUMDAYS) As Single
    Public FeedForMaint(DEFMAXNUMDAYS) As Single
    Public FeedForGain(DEFMAXNUMDAYS) As Single
    Public NEgAvail(DEFMAXNUMDAYS) As Single
    Public BasalDMINRC84(DEFMAXNUMDAYS) As Single
    Public BiasAdjDMI(DEFMAXNUMDAYS) As Single
    Public EnvAdjDMI(DEFMAXNUMDAYS) As Single
    Public BasalNEmReq(DEFMAXNUMDAYS) As Single
    Public LCT(DEFMAXNUMDAYS) As Single
    Public MEColdReq(DEFMAXNUMDAYS) As Single
    Public NEmColdReq(DEFMAXNUMDAYS) As Single
    Public ADGNRC84(DEFMAXNUMDAYS) As Single
    Public TotalDMFed(DEFMAXNUMDAYS) As Single
    Public TotalGain(DEFMAXNUMDAYS) As Single

    'Summary arrays
    Public PeriodTotalDMFed(DEFMAXNUMPERIODS) As Single
    Public PeriodAvgDMFed(DEFMAXNUMPERIODS) As Single
    Public GroupTotalDMFed As Single = 0.0
    Public GroupAvgDMFed As Single = 0.0

    Public PeriodTotalGain(DEFMAXNUMPERIODS) As Single
    Public PeriodAvgGain(DEFMAXNUMPERIODS) As Single
    Public GroupTotalGain As Single = 0.0
    Public GroupAvgGain As Single = 0.0

    Public PeriodTotalNEm(DEFMAXNUMPERIODS) As Single
    Public PeriodAvgNEm(DEFMAXNUMPERIODS) As Single
    Public GroupTotalNEm As Single = 0.0
    Public GroupAvgNEm As Single = 0.0
    Public PeriodTotalNEg(DEFMAXNUMPERIODS) As Single
    Public PeriodAvgNEg(DEFMAXNUMPERIODS) As Single
    Public GroupTotalNEg As Single = 0.0
    Public GroupAvgNEg As Single = 0.0


    ''' <summary>
    ''' Only names the steps and sizes the arrays; no projection runs here. Empty names fall back to
    ''' fixed labels.
    ''' </summary>
    Public Sub New(Optional ByVal DayStepsName As String = "",
                   Optional ByVal GroupName As String = "",
                   Optional ByVal GroupArrivalDate As Date = #1/1/1900#,
                   Optional ByVal TtlDaysInPeriods As Integer = DEFMAXNUMDAYS)

        If DayStepsName = "" Then
            Me.DayStepsName = "Unnamed Day Steps"
        Else
            Me.DayStepsName = DayStepsName
        End If

        If GroupName = "" Then
            Me.GroupName = "Unnamed Group Name"
        Else
            Me.GroupName = GroupName
        End If

        If GroupArrivalDate = #1/1/1900# Then
            Me.GroupArrivalDate = #1/1/1900#
        Else
            Me.GroupArrivalDate = GroupArrivalDate
        End If


        Me.TtlDaysInPeriods = TtlDaysInPeriods
        Count = TtlDaysInPeriods
        ' E.g. 120 days gives upper bound 122: rows 1 to 120 hold the days and row 121 receives
        ' the last day's carried-forward values.
        Dim tmpCount As Integer = Me.TtlDaysInPeriods + 2
        '"*+2" give us 1 extra element in the array (to allow for the fact that
        'the initial values are in StepDate(1), etc) plus 1 additional element for when the forumulas
        'try to add the next days value to the next row and the final row's next day doesn't exist.

        If TtlDaysInPeriods <> DEFMAXNUMDAYS - 2 Then
            ' When tmpCount equals DEFMAXNUMDAYS no ReDim happens, and the arrays keep their
            ' declared upper bound of 450.
            ReDim StepDate(tmpCount)
            ReDim PeriodID(tmpCount)
            ReDim PeriodName(tmpCount)
            ReDim PeriodStartDate(tmpCount)
            ReDim PeriodRecipe(tmpCount)
            ReDim AgeDays(tmpCount)
            ReDim BodyWeight(tmpCount)
            ReDim InputtedDMI(tmpCount)
            ReDim UsedDMI(tmpCount)
            ReDim InputtedADG(tmpCount)
            ReDim UsedADG(tmpCount)
            ReDim DietNEmTotal(tmpCount)
            ReDim DietNEgTotal(tmpCount)
            ReDim MaintReqNRC84(tmpCount)
            ReDim FeedForMaint(tmpCount)
            ReDim FeedForGain(tmpCount)
            ReDim NEgAvail(tmpCount)
            ReDim BasalDMINRC84(tmpCount)
            ReDim BiasAdjDMI(tmpCount)
            ReDim EnvAdjDMI(tmpCount)
            ReDim BasalNEmReq(tmpCount)
            ReDim LCT(tmpCount)
            ReDim MEColdReq(tmpCount)
            ReDim NEmColdReq(tmpCount)
            ReDim ADGNRC84(tmpCount)
            ReDim TotalDMFed(tmpCount)
            ReDim TotalGain(tmpCount)
        End If

    End Sub

    ''' <summary>
    ''' Runs the whole projection on construction. It steps every day of every period in order,
    ''' writes period and group averages back onto CG and its periods, and saves CG.
    ''' PeriodManualDMIEnvAdj applies to all periods, while the other manual adjustments are read
    ''' from each P.
    ''' </summary>
    Public Sub New(ByVal CG As clsCattleGroup, ByVal PeriodManualDMIEnvAdj As Single)

        DayStepsName = CG.GroupName & " - " & RM.GetString("Day Steps")
        GroupID = CG.GroupID
        GroupName = CG.GroupName
        GroupArrivalDate = CG.GroupArrivalDate
        TtlDaysInPeriods = CG.CalcTtlDaysInPeriods
        ' Day writes reach index (sum of P.PeriodDays) + 1, which must stay within the upper bound
        ' of TtlDaysInPeriods + 2 set below.
        Count = CG.CalcTtlDaysInPeriods


        'if size is being reset, change array up front to be sure that it works
        Dim tmpCount As Integer = TtlDaysInPeriods + 2
        '"+2" gives up an extra element in the array (to allow for the fact that
        'the initial values are in GroupDayStepsProj.StepDate(0), etc) plus 1 additional 
        'element for when the forumulas try to add the next days value to the next row
        'and the final row's next day doesn't exist.
        If TtlDaysInPeriods <> DEFMAXNUMDAYS - 2 Then
            'this check makes this program a bit faster (avoids an unneeded redim)
            ReDim StepDate(tmpCount)
            ReDim PeriodID(tmpCount)
            ReDim PeriodName(tmpCount)
            ReDim PeriodStartDate(tmpCount)
            ReDim PeriodRecipe(tmpCount)
            ReDim AgeDays(tmpCount)
            ReDim BodyWeight(tmpCount)
            ReDim InputtedDMI(tmpCount)
            ReDim UsedDMI(tmpCount)
            ReDim InputtedADG(tmpCount)
            ReDim UsedADG(tmpCount)
            ReDim DietNEmTotal(tmpCount)
            ReDim DietNEgTotal(tmpCount)
            ReDim MaintReqNRC84(tmpCount)
            ReDim FeedForMaint(tmpCount)
            ReDim FeedForGain(tmpCount)
            ReDim NEgAvail(tmpCount)
            ReDim BasalDMINRC84(tmpCount)
            ReDim BiasAdjDMI(tmpCount)
            ReDim EnvAdjDMI(tmpCount)
            ReDim BasalNEmReq(tmpCount)
            ReDim LCT(tmpCount)
            ReDim MEColdReq(tmpCount)
            ReDim NEmColdReq(tmpCount)
            ReDim ADGNRC84(tmpCount)
            ReDim TotalDMFed(tmpCount)
            ReDim TotalGain(tmpCount)
        End If


        'First they tmpDOIDate (which is 1 day before the arrival date) to make stepping into the
        'loop work out easier for all periods. We need to use a date of the day prior to the groupArrivalDate
        Dim tmpDOIDate As Date = DateAdd(DateInterval.Day, -1.0, GroupArrivalDate)
        Dim StartDate = CG.GroupArrivalDate
        Dim StartAge As Integer = CG.PurchaseInAgeDays

        Dim StepNum As Integer
        Dim curNumPeriodDays, PeriodCount As Integer


        '###############################################################################
        'All local declarations of the Cattle Group object's processing fields
        Dim tmpManualDMIAdj, tmpManualEnvAdj As Single
        Dim tmpPeriodInputDMI, tmpPeriodInputADG As Single
        Dim tmpDietNEmConc, tmpDietNEgConc As Single
        Dim tmpTemp As Single
        Dim tmpWindSpeed As Single
        Dim tmpMudDepth As Single
        Dim tmpCoatCondition As String
        Dim tmpHairDepth As Single
        Dim tmpBCS As Single
        Dim CurPeriodADG As Single

        'All Local constants
        Const CurPenModNum = 1

        'For DMI and ADG convergence testing
        Const Conv_Test_Level As Single = 0.001 'NRC NEm testing
        Dim NEmLoopChange As Single
        Const Loop_Conv_Test_Level As Single = 0.001 'For ADG convergence in NRC NEm
        Dim ADGLoopChange As Single




        'Initialize Used Day Steps if there were 0 TtlDays in Periods
        If CG.Periods.Count = 0 Or CG.CalcTtlDaysInPeriods <= 0 Then
            'There are no apt Periods in the animal group so we can end here
            Exit Sub
        End If


        'Initialize Period Counts
        PeriodCount = 0

        'Initialize Group Summary Arrays
        GroupTotalDMFed = 0.0
        GroupAvgDMFed = 0.0
        GroupTotalGain = 0.0
        GroupAvgGain = 0.0
        GroupTotalNEm = 0.0
        GroupAvgNEm = 0.0
        GroupTotalNEg = 0.0
        GroupAvgNEg = 0.0

        ' Periods.First needs at least one period. The Exit Sub above ensures that, and also means
        ' a group with no periods or days gets no totals, no period values and no database save.
        CurPeriodADG = CG.Periods.First.PeriodInputtedADG

        'Initialize Beginning Values for Day 0 and 1 as a holdover from original programming.
        StepNum = 0
        TotalDMFed(StepNum) = 0.0
        TotalGain(StepNum) = 0.0
        'Setup Initial Body Weight (beginning weight from the first period Weight before analysis ends
        BodyWeight(CurPenModNum) = CG.Periods.First.PeriodInWeight

        ' The in-weight set just above is the only one read. Every later day, including the first
        ' day of later periods, starts from the weight carried forward from the previous row.
        StepDate(CurPenModNum) = CG.GroupArrivalDate
        AgeDays(CurPenModNum) = CG.PurchaseInAgeDays
        'InputtedDMI and UsedDMI - Day 1 should always start out at 0.0
        TotalDMFed(CurPenModNum) = 0.0
        TotalGain(CurPenModNum) = 0.0
        ' End of Initialized Beginning Values
        '###################################################


        '************************************************
        'The following code loops over each Period and does the following:
        '1. While looping through each step/day of each period, process the input and output daily values
        '(such as gains, feedings etc.) during the loop stage.  Apply any that appropriate Export settings
        '2. After all steps/days are processed for the given period, summarizes the period data
        For Each P In CG.Periods
            'Get the Period Physical/Numeric values for this Period
            curNumPeriodDays = P.PeriodDays
            tmpPeriodInputDMI = P.PeriodInputtedDMI
            tmpPeriodInputADG = P.PeriodInputtedADG
            CurPeriodADG = P.PeriodInputtedADG

            tmpTemp = P.PeriodTemperature
            tmpWindSpeed = P.PeriodWindSpeed
            tmpMudDepth = P.PeriodMudDepth
            tmpCoatCondition = P.PeriodCoatCondition
            tmpHairDepth = P.PeriodHairDepth

            tmpBCS = P.PeriodBCS9

            'Get the PeriodManualDMIAdjust and PeriodManualEnvAdjust inputs for the Period
            tmpManualDMIAdj = P.PeriodManualDMIAdj
            tmpManualEnvAdj = P.PeriodManualEnvAdj


            'Initialize Period Summary Arrays
            PeriodTotalDMFed(PeriodCount) = 0.0
            PeriodTotalGain(PeriodCount) = 0.0
            PeriodTotalNEm(PeriodCount) = 0.0
            PeriodTotalNEg(PeriodCount) = 0.0

            'Loop through each individual day in the period
            For i = 0 To curNumPeriodDays - 1
                ' StepNum is raised before use, so the first day is row 1, where the starting
                ' weight, date and age were placed. Each day then writes the next row's date and
                ' age: at StepNum 1, row 2 gets arrival + 1 day and purchase age + 1.
                StepNum += 1
                'Set up the Day Step Table's "Actual Day" and "Date"
                StepDate(StepNum + 1) = DateAdd(DateInterval.Day, CDbl(StepNum), StartDate)

                'Set up Day Step Table's Other "Period" related data
                PeriodID(StepNum) = P.PeriodID
                PeriodName(StepNum) = P.PeriodName
                PeriodStartDate(StepNum) = P.PeriodStartDate
                PeriodRecipe(StepNum) = P.PeriodRecipeName

                'Configure the Table's first row day's AgeDays
                AgeDays(StepNum + 1) = StartAge + StepNum

                InputtedDMI(StepNum) = tmpPeriodInputDMI
                InputtedADG(StepNum) = tmpPeriodInputADG
                'See if this is the first time each Period runs FOR THIS ANIMAL GROUP ONLY, 
                'if it is, then run a loop between NEmNRC/DMI/ADG
                'which runs several iterations for NEm until improvement levels becomes extremely small (less than
                'both convergence test levels
                If i = 0 Then
                    'This is the first day in this Period so also handle the convergence testing and such.
                    'Reset Period MixRecipe NEm/NEg adjustments to 0.0
                    P.PeriodRecipe.BuildWtdAvgNutrientValues(clsRecipe.WhichNutrients.StaticLibraryValues, 0.0, 0.0)

                    ' The static library values seed the first DMI estimate, because no intake
                    ' exists yet for the intake-based build that follows.
                    tmpDietNEmConc = P.PeriodRecipe.NEm
                    tmpDietNEgConc = P.PeriodRecipe.NEg

                    'Initialize the BasalDMI and BiasAdjDMI using the original diet's records
                    'Initial Basal DMI Calc NRC84
                    BasalDMINRC84(StepNum) = PredBasalDMINRC84(BodyWeight(StepNum), tmpDietNEmConc,
                                                                   CG.Sex, CG.FrameSize, AgeDays(StepNum))

                    'Get Initial Bias Adjusted DMI
                    BiasAdjDMI(StepNum) = BiasAdjustedDMI(BasalDMINRC84(StepNum), CG.AdjustDMI, CG.JALNENEXIntakeBiasAdjust, P.PeriodManualDMIAdj)

                    'Get the Initial Environmentally Used DMI based on Basal NDRC84 "Dominant" DMI calc
                    EnvAdjDMI(StepNum) = EnvironAdjDMI(BiasAdjDMI(StepNum), CG.AdjustDMI, CG.AutoAdjustDMIEnv, PeriodManualDMIEnvAdj,
                                                           tmpTemp, tmpMudDepth)

                    UsedDMI(StepNum) = GetUsedDMI(EnvAdjDMI(StepNum), CG.AdjustDMI, tmpManualDMIAdj)
                    P.PeriodRecipe.SetAllPrevL1NEmDiscConc(0.0)
                    ' Both start far above the 0.001 levels so the loop body always runs at least
                    ' once.
                    NEmLoopChange = 1000000.0
                    ADGLoopChange = 1000000.0

                    'The default analysis method should always be NRC 84, so we'll use
                    'Predict ADG NRC84 method which uses the loop method
                    'Painstakingly converge on NEm (in coupled loops with BW/Gain calcs}, BW/Gain, and DMI through
                    'an iterative process
                    Dim TestNEm As Single = tmpDietNEmConc 'first convergence test variable
                    Dim TestDMI As Single = UsedDMI(StepNum)  'first convergence test variable
                    ' Both change values are taken from the discounted NEm concentration, so the
                    ' loop ends once that concentration moves by 0.001 or less between passes.
                    ' There is no pass limit; it ends only on that condition.
                    Do While NEmLoopChange > Conv_Test_Level And ADGLoopChange > Loop_Conv_Test_Level
                        ' Each pass feeds the latest UsedDMI into the recipe build, and the
                        ' resulting NEm back into the DMI prediction. Each depends on the other,
                        ' so the passes repeat until the two settle.
                        P.PeriodRecipe.BuildWtdAvgNutrientValues(clsRecipe.WhichNutrients.DynamicLevel1Values,
                                                                     UsedDMI(StepNum), BodyWeight(StepNum), CG.BreedType)

                        tmpDietNEmConc = P.PeriodRecipe.L1_NEm_Disc_Conc
                        tmpDietNEgConc = P.PeriodRecipe.L1_NEg_Disc_Conc

                        'Calculate Basal DMI using NRC84 Method
                        BasalDMINRC84(StepNum) = PredBasalDMINRC84(BodyWeight(StepNum), tmpDietNEmConc,
                                                                       CG.Sex, CG.FrameSize, AgeDays(StepNum))

                        'Calculation for Bias Adjusted DMI
                        BiasAdjDMI(StepNum) = BiasAdjustedDMI(BasalDMINRC84(StepNum), CG.AdjustDMI, CG.JALNENEXIntakeBiasAdjust,
                                                                  P.PeriodManualDMIAdj)

                        'Get the Initial Environmentally Used DMI based on Basal NDRC84 "Dominant" DMI calc
                        EnvAdjDMI(StepNum) = EnvironAdjDMI(BiasAdjDMI(StepNum), CG.AdjustDMI, CG.AutoAdjustDMIEnv, PeriodManualDMIEnvAdj, tmpTemp, tmpMudDepth)

                        UsedDMI(StepNum) = GetUsedDMI(EnvAdjDMI(StepNum), CG.AdjustDMI, tmpManualDMIAdj)

                        NEmLoopChange = System.Math.Abs(tmpDietNEmConc - TestNEm)
                        ADGLoopChange = System.Math.Abs(tmpDietNEmConc - TestNEm)
                        TestNEm = tmpDietNEmConc
                        TestDMI = UsedDMI(StepNum)
                    Loop

                End If

                'For every day, "BuildWtdAvg..." is used here with WhichNutrients.DynamicLevel1Values
                P.PeriodRecipe.BuildWtdAvgNutrientValues(clsRecipe.WhichNutrients.DynamicLevel1Values, UsedDMI(StepNum), BodyWeight(StepNum), CG.BreedType)

                ' These concentrations come from a build using the DMI already in this row. On a
                ' period's first day that is the converged value; on later days it is the previous
                ' day's value carried forward.
                tmpDietNEmConc = P.PeriodRecipe.L1_NEm_Disc_Conc
                tmpDietNEgConc = P.PeriodRecipe.L1_NEg_Disc_Conc

                'Calculate Basal DMI using NRC84 Method
                BasalDMINRC84(StepNum) = PredBasalDMINRC84(BodyWeight(StepNum), tmpDietNEmConc,
                                                               CG.Sex, CG.FrameSize, AgeDays(StepNum))

                'Calculation for Bias Adjusted DMI
                BiasAdjDMI(StepNum) = BiasAdjustedDMI(BasalDMINRC84(StepNum), CG.AdjustDMI, CG.JALNENEXIntakeBiasAdjust,
                                                          P.PeriodManualDMIAdj)

                'Get the Environmentally Used DMI based on Basal NDRC84 "Dominant" DMI calc
                EnvAdjDMI(StepNum) = EnvironAdjDMI(BiasAdjDMI(StepNum), CG.AdjustDMI, CG.AutoAdjustDMIEnv, PeriodManualDMIEnvAdj, tmpTemp, tmpMudDepth)

                UsedDMI(StepNum) = GetUsedDMI(EnvAdjDMI(StepNum), CG.AdjustDMI, tmpManualDMIAdj)

                'Calculate Diet Energy Values from Used DMI objects (used in all methods NRC84)
                DietNEmTotal(StepNum) = UsedDMI(StepNum) * tmpDietNEmConc
                DietNEgTotal(StepNum) = UsedDMI(StepNum) * tmpDietNEgConc

                'Calculate the Maintenance Enegery Requirement (via NRC84 method)
                'NEm for maintenance (via NRC84), including the Adjustment for Cold Maintenance
                'using the method outline in the NRC

                PredNEmColdNRC84(tmpDietNEmConc, tmpDietNEgConc, BodyWeight(StepNum),
                                               CG.BreedType, UsedDMI(StepNum), CG.Sex, CG.FrameSize,
                                      AgeDays(StepNum), tmpWindSpeed, tmpHairDepth, tmpCoatCondition, tmpTemp, tmpBCS,
                                      BasalNEmReq(StepNum), LCT(StepNum), MEColdReq(StepNum), NEmColdReq(StepNum))

                'Our calculation for NEm required above ONLY calculated required VALUES needed for the NDRC's cold maintenace
                'Fixed DMI Sublib calc.  So now we calculate the PRELIMINARY NEm requirement which is then
                'used to calculate ADG.

                MaintReqNRC84(StepNum) = PredMaintReqNRC84(BasalNEmReq(StepNum),
                                                      CG.AutoAdjustMaint, tmpManualEnvAdj,
                                                      NEmColdReq(StepNum))

                'In NRC84: The feed for maintenance is then calculated from the Maintenance object
                FeedForMaint(StepNum) = MaintReqNRC84(StepNum) / tmpDietNEmConc
                'Use the FeedForMaint calc to get the Feed for Gain in NRC84
                FeedForGain(StepNum) = UsedDMI(StepNum) - FeedForMaint(StepNum)

                ' Worked through: MaintReqNRC84 7.0 at NEm 1.75 gives FeedForMaint 4.0; UsedDMI
                ' 9.0 leaves FeedForGain 5.0; at NEg 1.15 that is 5.75 NEg available. A zero NEm
                ' concentration makes FeedForMaint a Single Infinity or NaN rather than raising.
                NEgAvail(StepNum) = FeedForGain(StepNum) * tmpDietNEgConc

                ' When maintenance needs more feed than UsedDMI, FeedForGain and NEgAvail go
                ' negative, and they reach PredADGNRC84 that way.
                ADGNRC84(StepNum) = PredADGNRC84(BodyWeight(StepNum), NEgAvail(StepNum), CG.Sex, CG.FrameSize,
                                                 AgeDays(StepNum), tmpBCS)

                ' UsedADG must be set before the carry-forward below, which builds the next row's
                ' weight from it, e.g. 400.0 + 1.5 = 401.5.
                UsedADG(StepNum) = ADGNRC84(StepNum)

                'Move Data into the Animal Group's next step row
                '1. Initialize each column for the next row from the current row 
                BodyWeight(StepNum + 1) = BodyWeight(StepNum) + UsedADG(StepNum)
                ' Carrying UsedDMI forward gives the next day's recipe build an intake to work
                ' from before that day's DMI is predicted.
                UsedDMI(StepNum + 1) = UsedDMI(StepNum)
                ' Running totals: row n+1 holds intake through day n, e.g. days of 9.0 then 9.2
                ' put 9.0 in row 2 and 18.2 in row 3.
                TotalDMFed(StepNum + 1) = TotalDMFed(StepNum) + UsedDMI(StepNum)
                TotalGain(StepNum + 1) = TotalGain(StepNum) + UsedADG(StepNum)

                'Add to Summary Totals

                PeriodTotalDMFed(PeriodCount) += UsedDMI(StepNum)
                PeriodTotalGain(PeriodCount) += UsedADG(StepNum)
                PeriodTotalNEm(PeriodCount) += DietNEmTotal(StepNum)
                ' This is the last value set for the row, so the export call that follows sees
                ' every column of row StepNum.
                PeriodTotalNEg(PeriodCount) += DietNEgTotal(StepNum)

                'Export this DayStep, if applicable
                If modProjectionFunctions.DayStepsExport = True Then Call AddDayStepsRowToAllRowsCSV(StepNum)
                'End of Per-Day Calculations
            Next 'StepNum

            '##################################################################################

            'Calculate the final Summary totals for the Period

            'Make sure not to divide by zero...
            If curNumPeriodDays <= 0 Then
                ' A period of zero or fewer days steps no days, adds nothing to the totals and
                ' records zero averages.
                PeriodAvgDMFed(PeriodCount) = 0.0
                PeriodAvgGain(PeriodCount) = 0.0
            Else
                ' curNumPeriodDays was read from P.PeriodDays, so the guard covers this divisor;
                ' e.g. 270 fed over 30 days gives 9.0.
                PeriodAvgDMFed(PeriodCount) = PeriodTotalDMFed(PeriodCount) / P.PeriodDays
                PeriodAvgGain(PeriodCount) = PeriodTotalGain(PeriodCount) / P.PeriodDays

            End If
            'Make sure not to divide by zero...
            If PeriodTotalDMFed(PeriodCount) <= 0.0 Then
                PeriodAvgNEm(PeriodCount) = 0.0
                PeriodAvgNEg(PeriodCount) = 0.0
            Else
                ' This is an intake-weighted concentration: days of 8.0 at 1.8 and 10.0 at 1.7
                ' give (14.4 + 17.0) / 18.0 ≈ 1.744.
                PeriodAvgNEm(PeriodCount) = PeriodTotalNEm(PeriodCount) / PeriodTotalDMFed(PeriodCount)
                PeriodAvgNEg(PeriodCount) = PeriodTotalNEg(PeriodCount) / PeriodTotalDMFed(PeriodCount)
            End If

            GroupTotalDMFed += PeriodTotalDMFed(PeriodCount)
            GroupTotalGain += PeriodTotalGain(PeriodCount)
            GroupTotalNEm += PeriodTotalNEm(PeriodCount)
            GroupTotalNEg += PeriodTotalNEg(PeriodCount)


            'Store the Period summary values on the Period

            CG.Periods(PeriodCount).PeriodProjectedDMI = PeriodAvgDMFed(PeriodCount)
            ' Results are written back by position, so PeriodCount must keep step with the order
            ' in which For Each yields CG.Periods.
            CG.Periods(PeriodCount).PeriodProjectedADG = PeriodAvgGain(PeriodCount)
            CG.Periods(PeriodCount).PeriodAvgNEm = PeriodAvgNEm(PeriodCount)
            CG.Periods(PeriodCount).PeriodAvgNEg = PeriodAvgNEg(PeriodCount)

            PeriodCount += 1
        Next 'P

        'Combine cumulative Summary stuff here.
        GroupAvgDMFed = GroupTotalDMFed / StepNum
        ' StepNum now counts every day stepped across all periods, so these are per-day averages
        ' for the whole group. If no day was stepped, Single division gives NaN rather than an
        ' exception.
        GroupAvgGain = GroupTotalGain / StepNum

        'Make sure not to divide by zero...
        If GroupTotalDMFed <= 0.0 Then
            GroupAvgNEm = 0.0
            GroupAvgNEg = 0.0
        Else
            ' Weighted by intake over the whole group, as for each period.
            GroupAvgNEm = GroupTotalNEm / GroupTotalDMFed
            GroupAvgNEg = GroupTotalNEg / GroupTotalDMFed
        End If
        ' These and the period values above are set on CG before DBUpdateCattleGroup saves it, so
        ' they must stay ahead of that call.
        CG.GroupAvgNEm = GroupAvgNEm
        CG.GroupAvgNEg = GroupAvgNEg

        'Update values on Period Recipes in DB after each Period's summary table is input
        Call DBUpdateCattleGroup(CG, True)
    End Sub

    ''' <summary>
    ''' Writes the preamble, column header and every day row with unformatted numbers. Only the
    ''' first write honours Append and the rest always append, so Append False starts a new file.
    ''' </summary>
    Public Sub ExportDayStepsToCSV(ByVal FilePath As String, ByVal Append As Boolean)

        Dim i As Integer
        Dim TempStr As String

        Const Q As String = Chr(34)

        ' Any exception is caught and dropped, so a failed write returns normally and leaves
        ' whatever was already written.
        Try
            TempStr = Q & ProgramNameMedium & " - " & RM.GetString("Day Steps") & Q & "," & vbCrLf & vbCrLf
            TempStr &= Q & RM.GetString("Feedlot Name") & Q & "," & Q & curFarmName & Q & "," & vbCrLf &
             Q & RM.GetString("Group Name") & Q & "," & Q & Me.GroupName & Q & "," & vbCrLf &
             Q & RM.GetString("Arrival Date") & Q & "," & Q & Me.GroupArrivalDate.ToShortDateString & Q & "," & vbCrLf &
             Q & RM.GetString("Total Days in Periods") & Q & "," & Q & Me.TtlDaysInPeriods & Q & "," & vbCrLf & vbCrLf

            My.Computer.FileSystem.WriteAllText(FilePath, TempStr, Append)

            TempStr = Q & RM.GetString("Actual Day") & Q & "," & Q & RM.GetString("Internal Day") & Q & "," &
                Q & RM.GetString("Diet") & Q & "," & Q & RM.GetString("Diet Number") & Q & "," &
                Q & RM.GetString("Age") & Q & "," &
             Q & RM.GetString("Body Weight") & Q & "," & Q & RM.GetString("Diet NEm") & Q & "," &
             Q & RM.GetString("Diet NEg") & Q & "," & Q & RM.GetString("MBW") & Q & "," &
             Q & RM.GetString("Frame Size Adjust") & Q & "," & Q & RM.GetString("Basal DMI") & Q & "," &
             Q & RM.GetString("Bias Adjusted DMI") & Q & "," & Q & RM.GetString("Used DMI") & Q & "," &
             Q & RM.GetString("Total NEm") & Q & "," & Q & RM.GetString("Total NEg") & Q & "," &
             Q & RM.GetString("Maintenance Requirement") & Q & "," & Q & RM.GetString("FFM") & Q & "," &
             Q & RM.GetString("FFG") & Q & "," & Q & RM.GetString("NEg Avail") & Q & "," &
             Q & RM.GetString("ADG") & Q & "," & Q & Q & "," & Q & RM.GetString("Diet ME") & Q & "," & Q & RM.GetString("Basal DMI") & Q & "," &
             Q & RM.GetString("Basal Maint") & Q & "," & Q & RM.GetString("FFM") & Q & "," & Q & RM.GetString("FFG") & Q & "," &
             Q & RM.GetString("NEg Available") & Q & "," & Q & RM.GetString("ADG") & Q & "," & Q & RM.GetString("RE") & Q & "," &
             Q & RM.GetString("ME Intake") & Q & "," & Q & RM.GetString("Heat Prod") & Q & "," & Q & RM.GetString("Surface Area") & Q & "," &
             Q & RM.GetString("Heat/m2") & Q & "," & Q & RM.GetString("Wind Speed") & Q & "," & Q & RM.GetString("Hair Depth") & Q & "," &
             Q & RM.GetString("Coat Cond Factor") & Q & "," & Q & RM.GetString("Hide Thickness Factor") & Q & "," &
             Q & RM.GetString("External Insulation") & Q & "," & Q & RM.GetString("Tissue Insulation") & Q & "," &
             Q & RM.GetString("Total Insulation") & Q & "," & Q & RM.GetString("LCT") & Q & "," & Q & RM.GetString("ME Cold Req") & Q & "," &
             Q & RM.GetString("NEm Cold Req") & Q & vbCrLf

            My.Computer.FileSystem.WriteAllText(FilePath, TempStr, True)

            ' Dividing the day totals by UsedDMI recovers the concentrations, e.g. 16.2 / 9.0 =
            ' 1.8; a zero UsedDMI writes NaN or Infinity. Diet ME divides that NEm value by 0.67,
            ' e.g. 1.34 / 0.67 = 2.0. MBW is BodyWeight ^ 0.75, e.g. 400 ^ 0.75 ≈ 89.4.
            For i = 1 To Me.Count
                ' The empty quoted cells hold the place of columns this class does not fill, so
                ' values line up under the 43 header columns, ending with LCT and the two cold
                ' requirements.
                TempStr = Q & i & Q & "," & Q & Q & "," & Q & PeriodRecipe(i) & Q & "," & Q & Q & "," & Q & AgeDays(i) & Q & "," & Q &
                                                         BodyWeight(i) & Q & "," & Q & (DietNEmTotal(i) / UsedDMI(i)) & Q & "," &
                                                         Q & (DietNEgTotal(i) / UsedDMI(i)) & Q & "," & Q & BodyWeight(i) ^ 0.75 & Q & "," & Q & Q & "," &
                                                         Q & BasalDMINRC84(i) & Q & "," & Q & BiasAdjDMI(i) & Q & "," & Q & UsedDMI(i) & Q & "," &
                                                         Q & DietNEmTotal(i) & Q & "," & Q & DietNEgTotal(i) & Q & "," &
                                                         Q & MaintReqNRC84(i) & Q & "," & Q & FeedForMaint(i) & Q & "," & Q & FeedForGain(i) & Q & "," &
                                                         Q & NEgAvail(i) & Q & "," & Q & UsedADG(i) & Q & "," & Q & Q & "," & Q & (DietNEmTotal(i) / UsedDMI(i) / 0.67) & Q & "," &
                                                         Q & UsedDMI(i) & Q & "," & Q & BasalNEmReq(i) & Q & "," &
                                                         Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," &
                                                         Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," & Q & Q & "," &
                                                         Q & LCT(i) & Q & "," & Q & MEColdReq(i) & Q & "," & Q & NEmColdReq(i) & Q & vbCrLf

                My.Computer.FileSystem.WriteAllText(FilePath, TempStr, True)
            Next i
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Writes only the preamble and column header. With the default Append False it replaces the
    ''' file, so it has to run before any row writes.
    ''' </summary>
    Public Sub ExportDayStepsHeaderToCSV(ByVal FilePath As String, Optional ByVal Append As Boolean = False)
        Dim TempStr As String

        Const Q As String = Chr(34)

        Try
            TempStr = Q & ProgramNameMedium & " - " & RM.GetString("Day Steps") & Q & "," & vbCrLf & vbCrLf
            TempStr &= Q & RM.GetString("Feedlot Name") & Q & "," & Q & curFarmName & Q & "," & vbCrLf &
             Q & RM.GetString("Group Name") & Q & "," & Q & Me.GroupName & Q & "," & vbCrLf &
             Q & RM.GetString("Arrival Date") & Q & "," & Q & Me.GroupArrivalDate.ToShortDateString & Q & "," & vbCrLf &
             Q & RM.GetString("Total Days in Periods") & Q & "," & Q & Me.TtlDaysInPeriods & Q & "," & vbCrLf & vbCrLf

            My.Computer.FileSystem.WriteAllText(FilePath, TempStr, Append)

            TempStr = Q & RM.GetString("Actual Day") & Q & "," & Q & RM.GetString("Internal Day") & Q & "," &
                Q & RM.GetString("Diet") & Q & "," & Q & RM.GetString("Diet Number") & Q & "," &
                Q & RM.GetString("Age") & Q & "," &
             Q & RM.GetString("Body Weight") & Q & "," & Q & RM.GetString("Diet NEm") & Q & "," &
             Q & RM.GetString("Diet NEg") & Q & "," & Q & RM.GetString("MBW") & Q & "," &
             Q & RM.GetString("Frame Size Adjust") & Q & "," & Q & RM.GetString("Basal DMI") & Q & "," &
             Q & RM.GetString("Bias Adjusted DMI") & Q & "," & Q & RM.GetString("Used DMI") & Q & "," &
             Q & RM.GetString("Total NEm") & Q & "," & Q & RM.GetString("Total NEg") & Q & "," &
             Q & RM.GetString("Maintenance Requirement") & Q & "," & Q & RM.GetString("FFM") & Q & "," &
             Q & RM.GetString("FFG") & Q & "," & Q & RM.GetString("NEg Available") & Q & "," &
             Q & RM.GetString("ADG") & Q & "," & Q & Q & "," & Q & RM.GetString("Diet ME") & Q & "," & Q & RM.GetString("Basal DMI") & Q & "," &
             Q & RM.GetString("Basal Maint") & Q & "," & Q & RM.GetString("FFM") & Q & "," & Q & RM.GetString("FFG") & Q & "," &
             Q & RM.GetString("NEg Available") & Q & "," & Q & RM.GetString("ADG") & Q & "," & Q & RM.GetString("RE") & Q & "," &
             Q & RM.GetString("ME Intake") & Q & "," & Q & RM.GetString("Heat Prod") & Q & "," & Q & RM.GetString("Surface Area") & Q & "," &
             Q & RM.GetString("Heat/m2") & Q & "," & Q & RM.GetString("Wind Speed") & Q & "," & Q & RM.GetString("Hair Depth") & Q & "," &
             Q & RM.GetString("Coat Cond Factor") & Q & "," & Q & RM.GetString("Hide Thickness Factor") & Q & "," &
             Q & RM.GetString("External Insulation") & Q & "," & Q & RM.GetString("Tissue Insulation") & Q & "," &
             Q & RM.GetString("Total Insulation") & Q & "," & Q & RM.GetString("LCT") & Q & "," & Q & RM.GetString("ME Cold Req") & Q & "," &
             Q & RM.GetString("NEm Cold Req") & Q & vbCrLf

            My.Computer.FileSystem.WriteAllText(FilePath, TempStr, True)

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' DayIndex should lie in 1 to Count to reach a computed row.
    ''' </summary>
    Public Sub ExportDayStepsRowToCSV(ByVal FilePath As String, ByVal DayIndex As Integer)

        Dim TempStr As String

        Const Q As String = Chr(34)

        Try
            ' Covers the first 21 header columns, formatted with DayStepsExportFormat. Everything
            ' after them, including any line break, comes from DayStepsExportRow.
            TempStr = Q & DayIndex & Q & "," & Q & Q & "," & Q & PeriodRecipe(DayIndex) & Q & "," & Q & Q & "," & Q & AgeDays(DayIndex) & Q & "," & Q &
        Format(BodyWeight(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(DietNEmTotal(DayIndex) / UsedDMI(DayIndex), DayStepsExportFormat) & Q & "," &
                Q & Format(DietNEgTotal(DayIndex) / UsedDMI(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(BodyWeight(DayIndex) ^ 0.75, DayStepsExportFormat) & Q & "," & Q & Q & "," &
                Q & Format(BasalDMINRC84(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(BiasAdjDMI(DayIndex), DayStepsExportFormat) & Q & "," &
                Q & Format(UsedDMI(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(DietNEmTotal(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(DietNEgTotal(DayIndex), DayStepsExportFormat) & Q & "," &
                Q & Format(MaintReqNRC84(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(FeedForMaint(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(FeedForGain(DayIndex), DayStepsExportFormat) & Q & "," &
                Q & Format(NEgAvail(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(UsedADG(DayIndex), DayStepsExportFormat) & Q & "," & Q & Q & "," & DayStepsExportRow

            My.Computer.FileSystem.WriteAllText(FilePath, TempStr, True)

        Catch ex As Exception
        End Try

    End Sub


    Public Sub ExportDayStepsAllRowsToCSV(ByVal FilePath As String)

        Try
            ' Appends the text gathered by AddDayStepsRowToAllRowsCSV during the projection, so
            ' the header should be written first.
            My.Computer.FileSystem.WriteAllText(FilePath, DayStepsExportAllRows, True)

        Catch ex As Exception
        End Try

    End Sub

    Public Sub AddDayStepsRowToAllRowsCSV(ByVal DayIndex As Integer)
        Const Q As String = Chr(34)

        ' Called once per day during the projection when DayStepsExport is True. This class only
        ' appends to DayStepsExportAllRows and never clears it, and each append copies the whole
        ' accumulated string.
        DayStepsExportAllRows &= Q & DayIndex & Q & "," & Q & Q & "," & Q & PeriodRecipe(DayIndex) & Q & "," & Q & Q & "," & Q & AgeDays(DayIndex) & Q & "," & Q &
                Format(BodyWeight(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(DietNEmTotal(DayIndex) / UsedDMI(DayIndex), DayStepsExportFormat) & Q & "," &
                Q & Format(DietNEgTotal(DayIndex) / UsedDMI(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(BodyWeight(DayIndex) ^ 0.75, DayStepsExportFormat) & Q & "," & Q & Q & "," &
                Q & Format(BasalDMINRC84(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(BiasAdjDMI(DayIndex), DayStepsExportFormat) & Q & "," &
                Q & Format(UsedDMI(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(DietNEmTotal(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(DietNEgTotal(DayIndex), DayStepsExportFormat) & Q & "," &
                Q & Format(MaintReqNRC84(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(FeedForMaint(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(FeedForGain(DayIndex), DayStepsExportFormat) & Q & "," &
                Q & Format(NEgAvail(DayIndex), DayStepsExportFormat) & Q & "," & Q & Format(UsedADG(DayIndex), DayStepsExportFormat) & Q & "," & Q & Q & "," & DayStepsExportRow

    End Sub

End Class
