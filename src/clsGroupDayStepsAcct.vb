''' <summary>
''' Builds a day-by-day feeding table for one cattle group as parallel arrays indexed by row: date,
''' period details, age, body weight, intake and gain rates, and running totals. The constructor
''' with optional arguments only names the table and sizes the arrays, leaving them empty. The
''' constructor taking a cattle group walks its periods in order and writes one row per period day,
''' plus a seed row 0 and a closing row that supplies the summary fields.
''' </summary>
Public Class clsGroupDayStepsAcct

    ''' <summary>
    ''' Arrays declared with this bound have 451 elements, indexes 0 to 450. The constructors keep
    ''' them only when the upper bound they need equals this value.
    ''' </summary>
    Const DEFMAXNUMDAYS As Integer = 450

    ' Basic
    Public DayStepsName As String
    Public GroupID As Long
    Public GroupName As String
    Public GroupArrivalDate As Date
    Public TtlDaysInPeriods As Integer
    Public Count As Integer

    ' Arrays for day-specific calculations
    Public StepDate(DEFMAXNUMDAYS) As Date
    Public PeriodID(DEFMAXNUMDAYS) As Long
    Public PeriodName(DEFMAXNUMDAYS) As String
    Public PeriodStartDate(DEFMAXNUMDAYS) As Date
    Public PeriodRecipe(DEFMAXNUMDAYS) As String
    Public AgeDays(DEFMAXNUMDAYS) As Integer
    Public BodyWeight(DEFMAXNUMDAYS) As Single
    Public InputtedDMI(DEFMAXNUMDAYS) As Single
    Public UsedDMI(DEFMAXNUMDAYS) As Single
    Public InputtedADG(DEFMAXNUMDAYS) As Single
    Public UsedADG(DEFMAXNUMDAYS) As Single
    Public TotalDMFed(DEFMAXNUMDAYS) As Single
    Public TotalGain(DEFMAXNUMDAYS) As Single

    ' Summary values
    Public GroupTotalDMFed As Single = 0.0
    Public GroupAvgDMFed As Single = 0.0
    Public GroupTotalGain As Single = 0.0
    Public GroupAvgGain As Single = 0.0

    ''' <summary>
    ''' Blank names are replaced with placeholder text, and 1/1/1900 is stored as given. With the
    ''' default TtlDaysInPeriods of 450, intUB is 451, so the arrays are re-created with 452
    ''' elements, all at default values.
    ''' </summary>
    Public Sub New(Optional ByVal DayStepsName As String = "", Optional ByVal GroupName As String = "", Optional ByVal GroupArrivalDate As Date = #1/1/1900#, Optional TtlDaysInPeriods As Integer = DEFMAXNUMDAYS)

        ' Basic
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
        Me.Count = TtlDaysInPeriods

        ' Redim arrays
        Dim intUB As Integer = Me.TtlDaysInPeriods + 1
        ' ReDim discards the declared arrays. When intUB equals DEFMAXNUMDAYS, the declared
        ' arrays with upper bound 450 stay.
        If Not TtlDaysInPeriods = DEFMAXNUMDAYS - 1 Then
            ReDim StepDate(intUB)
            ReDim PeriodID(intUB)
            ReDim PeriodName(intUB)
            ReDim PeriodStartDate(intUB)
            ReDim PeriodRecipe(intUB)
            ReDim AgeDays(intUB)
            ReDim BodyWeight(intUB)
            ReDim InputtedDMI(intUB)
            ReDim UsedDMI(intUB)
            ReDim InputtedADG(intUB)
            ReDim UsedADG(intUB)
            ReDim TotalDMFed(intUB)
            ReDim TotalGain(intUB)
        End If

    End Sub

    ''' <summary>
    ''' Periods must hold at least one entry, because the seed row reads the first one. The rows
    ''' written run from 0 to the sum of PeriodDays plus 1, so that sum must not exceed
    ''' TtlDaysInPeriods + 1, or a write past intUB throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub New(ByVal CG As clsCattleGroup)

        DayStepsName = CG.GroupName & " - " & RM.GetString("Day Steps")
        Me.GroupID = CG.GroupID
        Me.GroupName = CG.GroupName
        Me.GroupArrivalDate = CG.GroupArrivalDate
        Me.TtlDaysInPeriods = CG.CalcTtlDaysInPeriods
        Me.Count = CG.CalcTtlDaysInPeriods

        ' intUB covers the seed row, one row per day and the closing row, with one spare. A
        ' TtlDaysInPeriods of 448 lands exactly on the declared bound of 450.
        Dim intUB As Integer = TtlDaysInPeriods + 2
        If Not TtlDaysInPeriods = DEFMAXNUMDAYS - 2 Then
            ReDim StepDate(intUB)
            ReDim PeriodID(intUB)
            ReDim PeriodName(intUB)
            ReDim PeriodStartDate(intUB)
            ReDim PeriodRecipe(intUB)
            ReDim AgeDays(intUB)
            ReDim BodyWeight(intUB)
            ReDim InputtedDMI(intUB)
            ReDim UsedDMI(intUB)
            ReDim InputtedADG(intUB)
            ReDim UsedADG(intUB)
            ReDim TotalDMFed(intUB)
            ReDim TotalGain(intUB)
        End If

        Dim TodaysDate As Date = DateAdd(DateInterval.Day, -1, GroupArrivalDate)
        ' Row j, for j of 1 or more, is dated CurrDate plus j - 1 days and aged PurchaseInAgeDays
        ' plus j - 1. This makes row 1 the arrival day.
        Dim CurrDate As Date = CG.GroupArrivalDate
        Dim CurrAge As Integer = CG.PurchaseInAgeDays
        Dim k As Integer
        Dim TtlDays As Integer
        Dim InputtedDMIByDay As Single
        Dim UsedDMIByDay As Single
        Dim InputtedADGByDay As Single
        Dim UsedADGByDay As Single

        ' Deal with Period 1 separate from other periods, because of the transition
        Dim P As clsPeriods = CG.Periods.First
        Dim j As Integer = 0
        ' The seed row backs out one day of the first period's rates, so row 1 starts at the
        ' in-weight with zero totals. Example: in-weight 600 and ADG 3 give BodyWeight(0) 597,
        ' BodyWeight(1) 600 and BodyWeight(2) 603, and TotalDMFed(1) comes out 0.
        BodyWeight(j) = P.PeriodInWeight - P.PeriodInputtedADG
        UsedDMI(j) = P.PeriodInputtedDMI
        UsedADG(j) = P.PeriodInputtedADG
        TotalDMFed(j) = -1 * P.PeriodInputtedDMI
        TotalGain(j) = -1 * P.PeriodInputtedADG

        ' A period with zero or fewer days adds no rows. If it is the last period, its rates still
        ' fill the closing row.
        For Each P In CG.Periods
            TtlDays = P.PeriodDays
            InputtedDMIByDay = P.PeriodInputtedDMI
            UsedDMIByDay = InputtedDMIByDay
            InputtedADGByDay = P.PeriodInputtedADG
            UsedADGByDay = InputtedADGByDay
            For k = 0 To TtlDays - 1
                j += 1

                StepDate(j) = DateAdd(DateInterval.Day, (j - 1), CurrDate)
                PeriodID(j) = P.PeriodID
                PeriodName(j) = P.PeriodName
                PeriodStartDate(j) = P.PeriodStartDate
                PeriodRecipe(j) = P.PeriodRecipeName
                AgeDays(j) = CurrAge + (j - 1)

                InputtedDMI(j) = InputtedDMIByDay
                UsedDMI(j) = UsedDMIByDay
                InputtedADG(j) = InputtedADGByDay
                UsedADG(j) = UsedADGByDay
                ' Each row adds the previous row's rates, so it holds the state at the start of
                ' its day. On the first day of a new period, the step still uses the prior
                ' period's ADG and DMI.
                BodyWeight(j) = BodyWeight(j - 1) + UsedADG(j - 1)
                TotalDMFed(j) = TotalDMFed(j - 1) + UsedDMI(j - 1)
                TotalGain(j) = TotalGain(j - 1) + UsedADG(j - 1)

            Next
        Next

        ' The closing row copies the last row's period details. It adds the final fed day's rates,
        ' so its weight and totals cover every fed day.
        j += 1
        StepDate(j) = DateAdd(DateInterval.Day, (j - 1), CurrDate)
        PeriodID(j) = PeriodID(j - 1)
        PeriodName(j) = PeriodName(j - 1)
        PeriodStartDate(j) = PeriodStartDate(j - 1)
        PeriodRecipe(j) = PeriodRecipe(j - 1)
        AgeDays(j) = CurrAge + (j - 1)

        InputtedDMI(j) = InputtedDMIByDay
        UsedDMI(j) = UsedDMIByDay
        InputtedADG(j) = InputtedADGByDay
        UsedADG(j) = UsedADGByDay
        BodyWeight(j) = BodyWeight(j - 1) + UsedADG(j - 1)
        TotalDMFed(j) = TotalDMFed(j - 1) + UsedDMI(j - 1)
        TotalGain(j) = TotalGain(j - 1) + UsedADG(j - 1)

        ' Post necessary summary values
        GroupTotalDMFed = TotalDMFed(j)
        ' The closing row j follows the j - 1 fed days. For example, one 10-day period at 8 DMI
        ' gives TotalDMFed 80 at row 11, divided by 10.
        GroupAvgDMFed = GroupTotalDMFed / (j - 1)
        GroupTotalGain = TotalGain(j)
        ' If every period has zero days, j - 1 is 0 and both totals are 0. The Single divisions
        ' then give NaN rather than an error.
        GroupAvgGain = GroupTotalGain / (j - 1)

    End Sub

End Class
