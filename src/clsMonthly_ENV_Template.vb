''' <summary>
''' Stores a named set of monthly environmental inputs in parallel arrays, one entry per month,
''' indexed 0 (January) to 11 (December), and answers queries about them by variable name. The
''' constructors or Initialize_Data fill every month with the same values, Edit_Value then changes
''' one month at a time, and the getters read the data back. The two GetEnvDataOnDate overloads
''' interpolate linearly between the midpoints of neighbouring months, one taking a day of year and
''' the other a minute count. GetEnvDataForPeriod instead averages the stepwise monthly values over
''' a run of days. Numeric results are clamped to ranges from the constants region, while flag and
''' coat-condition entries are looked up by calendar month or averaged and mapped back. Every method
''' picks its array by the same literal names, such as "Relative Humidity (%)", so a name must match
''' one of them exactly to reach its data.
''' </summary>
<Serializable()>
Public Class clsMonthly_ENV_Template
#Region "  Global Data Constraints  "

    ''' <summary>
    ''' Constants declared without a type take it from the literal, so these are Integer. When a
    ''' getter clamps a result, the caller receives a boxed Integer instead of the Single returned
    ''' for an unclamped value. Temp_MIN and Temp_MAX bound both "Temp" and "Prev Temp" results.
    ''' </summary>
    Private Const Temp_MIN = -50
    Private Const Temp_MAX = 50
    Private Const Prev_Temp_MIN = -50
    Private Const Prev_Temp_MAX = 50

    ''' <summary>
    ''' The getters apply RH_MIN and RH_MAX to both "Relative Humidity (%)" and "Previous Relative
    ''' Humidity (%)".
    ''' </summary>
    Private Const RH_MIN = 0
    Private Const RH_MAX = 100
    Private Const Prev_RH_MIN = 0
    Private Const Prev_RH_MAX = 100

    ''' <summary>
    ''' Wind_MIN and Wind_MAX bound both "Wind Speed" and "Prev Wind Speed" results.
    ''' </summary>
    Private Const Wind_MIN = 0
    Private Const Wind_MAX = 100
    Private Const Prev_Wind_MIN = 0
    Private Const Prev_Wind_MAX = 100

    ''' <summary>
    ''' The 0 to 24 range bounds both sun-hour names in every getter.
    ''' </summary>
    Private Const HrsInSun_MIN = 0
    Private Const HrsInSun_MAX = 24
    Private Const Prev_HrsInSun_MIN = 0
    Private Const Prev_HrsInSun_MAX = 24

    Private Const MinNightTemp_MIN = -50
    Private Const MinNightTemp_MAX = 50

    Private Const HrsStanding_MIN = 0
    Private Const HrsStanding_MAX = 24

    Private Const NumPositionChanges_MIN = 0
    Private Const NumPositionChanges_MAX = 25

    Private Const FlatDistance_MIN = 0
    Private Const FlatDistance_MAX = 20000

    Private Const SlopedDistance_MIN = 0
    Private Const SlopedDistance_MAX = 20000

    ''' <summary>
    ''' Bounds "Mud Depth" results from interpolation or averaging only; values stored through
    ''' Edit_Value or the constructors are not checked against this range.
    ''' </summary>
    Private Const MudDepth_MIN = 0
    Private Const MudDepth_MAX = 61

    ''' <summary>
    ''' Bounds interpolated or averaged "Hair Depth" results in the same way as mud depth.
    ''' </summary>
    Private Const HairDepth_MIN = 0
    Private Const HairDepth_MAX = 10

#End Region

    ''' <summary>
    ''' The copy constructor keeps this name unless it is given a non-empty new one.
    ''' </summary>
    Public Name As String

    ''' <summary>
    ''' Each array is declared with upper bound 12 and so has 13 slots. The methods shown read and
    ''' write only 0 to 11, obtained by subtracting one from the calendar month.
    ''' </summary>
    Public Temp(12) As Single
    ''' <summary>
    ''' Each Prev_ array holds, for every month, the value of the month before. Editing a current
    ''' value through Edit_Value writes it into the next month's Prev_ slot, wrapping December into
    ''' January.
    ''' </summary>
    Public Prev_Temp(12) As Single
    Public RH(12) As Single
    ''' <summary>
    ''' Pairs with RH the same way Prev_Temp pairs with Temp.
    ''' </summary>
    Public Prev_RH(12) As Single
    Public Wind(12) As Single
    Public Prev_Wind(12) As Single
    Public HrsInSun(12) As Single
    Public Prev_HrsInSun(12) As Single
    ''' <summary>
    ''' Flag arrays are never interpolated. The on-date getters return the entry for the calendar
    ''' month, and the period getter averages the flags as 0 or 1.
    ''' </summary>
    Public StormExposure(12) As Boolean
    ''' <summary>
    ''' Although stored as a Boolean, this flag is handled under the name "Night Temp" by the same
    ''' rules as StormExposure.
    ''' </summary>
    Public MinNightTemp(12) As Boolean
    Public MudDepth(12) As Single
    ''' <summary>
    ''' GetEnvDataForPeriod recognises only the four exact strings; the on-date getters return the
    ''' stored string for the month unchanged.
    ''' </summary>
    Public CoatCond(12) As String   'Clean and Dry, Mud on Legs, Mud on Body, Heavily Covered '(1 = clean & dry, no mud or manure, 0.8 = some mud on legs below hocks (knees)-use previous months score (if you muddy up again, subtract .1) 0.6 = mud on body but legs generally clean-use previous months score - .1, if covered start at 0.6 else use previous months score, 0.2 = usually completely covered with mud or manure, no change from previous months score) factor = one of these numbers times coldweatherdegreedays Kcald array.
    Public HairDepth(12) As Single

    ''' <summary>
    ''' Builds a template whose twelve months all hold the same fixed defaults, passed through
    ''' Initialize_Data.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        Me.Name = Name

        '   Initialize with default data...
        Call Initialize_Data(20, 20, 50, 50, 1, 10, 0, 0, False, False, 0, "Clean and Dry", 1)

    End Sub

    ''' <summary>
    ''' Fills every month with the given values. The loop duplicates the one in Initialize_Data, so
    ''' a new field must be added to both.
    ''' </summary>
    Public Sub New(ByVal Name As String,
                   ByVal Temp As Single,
                   ByVal Prev_Temp As Single,
                   ByVal RH As Single,
                   ByVal Prev_RH As Single,
                   ByVal Wind As Single,
                   ByVal Prev_Wind As Single,
                   ByVal HrsInSun As Single,
                   ByVal Prev_HrsInSun As Single,
                   ByVal StormExposure As Boolean,
                   ByVal MinNightTemp As Boolean,
                   ByVal MudDepth As Single,
                   ByVal CoatCond As String,
                   ByVal HairDepth As Single)
        Me.Name = Name

        For m As Integer = 0 To 11
            Me.Temp(m) = Temp
            Me.Prev_Temp(m) = Prev_Temp
            Me.RH(m) = RH
            Me.Prev_RH(m) = Prev_RH
            Me.Wind(m) = Wind
            Me.Prev_Wind(m) = Prev_Wind
            Me.HrsInSun(m) = HrsInSun
            Me.Prev_HrsInSun(m) = Prev_HrsInSun

            Me.StormExposure(m) = StormExposure
            Me.MinNightTemp(m) = MinNightTemp

            Me.MudDepth(m) = MudDepth
            Me.CoatCond(m) = CoatCond
            Me.HairDepth(m) = HairDepth
        Next m

    End Sub

    ''' <summary>
    ''' Copy constructor that copies each of the twelve monthly entries into this instance's own
    ''' arrays, so later edits to either object do not show in the other. The shared strings are
    ''' immutable.
    ''' </summary>
    Public Sub New(ByVal MET As clsMonthly_ENV_Template, Optional ByVal newName As String = "")
        ' An empty newName keeps the source name; any other value renames the copy.
        If newName <> "" Then Name = newName Else Name = MET.Name

        With MET
            For m As Integer = 0 To 11
                Temp(m) = .Temp(m)
                Prev_Temp(m) = .Prev_Temp(m)

                RH(m) = .RH(m)
                Prev_RH(m) = .Prev_RH(m)

                Wind(m) = .Wind(m)
                Prev_Wind(m) = .Prev_Wind(m)

                HrsInSun(m) = .HrsInSun(m)
                Prev_HrsInSun(m) = .Prev_HrsInSun(m)

                StormExposure(m) = .StormExposure(m)
                MinNightTemp(m) = .MinNightTemp(m)

                MudDepth(m) = .MudDepth(m)

                CoatCond(m) = .CoatCond(m)

                HairDepth(m) = .HairDepth(m)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Overwrites all twelve months with one value per variable. The single-name constructor
    ''' depends on it, and it can also reset an existing template.
    ''' </summary>
    Public Sub Initialize_Data(ByVal Temp As Single,
                               ByVal Prev_Temp As Single,
                               ByVal RH As Single,
                               ByVal Prev_RH As Single,
                               ByVal Wind As Single,
                               ByVal Prev_Wind As Single,
                               ByVal HrsInSun As Single,
                               ByVal Prev_HrsInSun As Single,
                               ByVal StormExposure As Boolean,
                               ByVal MinNightTemp As Boolean,
                               ByVal MudDepth As Single,
                               ByVal CoatCond As String,
                               ByVal HairDepth As Single)

        For m As Integer = 0 To 11
            Me.Temp(m) = Temp
            Me.Prev_Temp(m) = Prev_Temp
            Me.RH(m) = RH
            Me.Prev_RH(m) = Prev_RH
            Me.Wind(m) = Wind
            Me.Prev_Wind(m) = Prev_Wind
            Me.HrsInSun(m) = HrsInSun
            Me.Prev_HrsInSun(m) = Prev_HrsInSun

            Me.StormExposure(m) = StormExposure
            Me.MinNightTemp(m) = MinNightTemp

            Me.MudDepth(m) = MudDepth
            Me.CoatCond(m) = CoatCond
            Me.HairDepth(m) = HairDepth
        Next m

    End Sub

    ''' <summary>
    ''' Sets one variable for one month, where Month is a 0-based index. newValue is converted
    ''' implicitly to the array's element type, so a value that cannot convert raises a conversion
    ''' error at run time.
    ''' </summary>
    Public Sub Edit_Value(ByVal Variable As String, ByVal Month As Integer, ByVal newValue As Object)
        Dim Prev_Month As Integer

        ' Prev_Month is the month whose Prev_ entry holds this month's value. December's
        ' following month wraps to January (index 0).
        Prev_Month = Month + 1
        If Prev_Month > 11 Then Prev_Month = 0

        ' A Variable string that matches no case leaves the template unchanged.
        Select Case Variable
            Case "Temp"
                ' Setting a month's current value also writes it into the following month's Prev_
                ' entry. For example, setting Temp for March (2) also sets Prev_Temp for April
                ' (3). The Prev_ cases below write only their own month.
                Me.Temp(Month) = newValue
                Me.Prev_Temp(Prev_Month) = newValue

            ' The Prev_ cases leave the current value of the month before untouched, so after such
            ' an edit the two can differ.
            Case "Prev Temp"
                Me.Prev_Temp(Month) = newValue

            Case "Relative Humidity (%)"
                Me.RH(Month) = newValue
                Me.Prev_RH(Prev_Month) = newValue
            Case "Previous Relative Humidity (%)"
                Me.Prev_RH(Month) = newValue

            Case "Wind Speed"
                Me.Wind(Month) = newValue
                Me.Prev_Wind(Prev_Month) = newValue
            Case "Prev Wind Speed"
                Me.Prev_Wind(Month) = newValue

            Case "Hours in Sun"
                Me.HrsInSun(Month) = newValue
                Me.Prev_HrsInSun(Prev_Month) = newValue
            Case "Previous Hours in Sun"
                Me.Prev_HrsInSun(Month) = newValue

            ' Flags, mud, coat and hair have no Prev_ arrays, so editing them touches only the
            ' given month.
            Case "Storm Exposure?"
                Me.StormExposure(Month) = newValue
            Case "Night Temp"
                Me.MinNightTemp(Month) = newValue

            Case "Mud Depth"
                Me.MudDepth(Month) = newValue

            Case "Coat Condition"
                Me.CoatCond(Month) = newValue

            Case "Hair Depth"
                Me.HairDepth(Month) = newValue

        End Select

    End Sub

    ''' <summary>
    ''' Gets environmental data value for the day of the year on which the Desired Date falls
    ''' </summary>
    Public Function GetEnvDataOnDate(ByVal Variable As String,
                                     ByVal DesiredDate As Date) As Object

        ' Day-of-year midpoints for January to December. The last entry, 381, stands for the
        ' following January and matches the literal used below for days after 350.
        Dim MidPoints() As Integer = {15, 45, 75, 106, 136, 167,
                                      197, 228, 259, 289, 320, 350, 381}

        Dim FirstValueDay, SecondValueDay As Integer
        Dim FirstMonth, SecondMonth As Integer
        Dim FirstValue, SecondValue As Single
        Dim Slope As Single
        Dim DayDelta, ValueDelta As Single
        Dim DayOfYear As Integer
        Dim Month As Integer

        Dim InterpValue As Single

        ' -1 marks an unresolved month or day; the month check further down tests these markers.
        FirstMonth = -1
        SecondMonth = -1
        FirstValueDay = -1
        SecondValueDay = -1
        FirstValue = -1
        SecondValue = -1
        InterpValue = -1

        ' If the date parts cannot be read, the function returns the same defaults as for an
        ' unresolved month: False for the flags, "Clean and Dry" for coat condition, and 0
        ' otherwise.
        Try  'DesiredDate      <----May not be truly sequential date and month
            DayOfYear = Microsoft.VisualBasic.DatePart(DateInterval.DayOfYear, DesiredDate)
            ' Month is the 0-based calendar month and is used only for the flag and coat lookups,
            ' which are not interpolated.
            Month = DatePart(DateInterval.Month, DesiredDate) - 1
        Catch ex As Exception
            Select Case Variable
                Case "Storm Exposure?", "Night Temp"
                    Return False
                Case "Coat Condition"
                    Return "Clean and Dry"
                Case Else
                    Return 0
            End Select
        End Try

        '   Determine desired day and month in relation to
        '   monthly data...
        Select Case DayOfYear
            ' Days 1 to 14 lie before January's midpoint, so they blend December, placed at day
            ' -15, with January at day 15. For day 1, with December 0 and January 30, the result
            ' is 0 + (30 / 30) × (1 + 15) = 16.
            Case Is < 15    'January
                FirstMonth = 0
                SecondMonth = 11
                FirstValueDay = 15
                SecondValueDay = -15
            ' Days 351 to 366 blend December at day 350 with January's values placed at day 381.
            ' For day 365, with December 10 and January 4, the slope is -6 / 31 ≈ -0.194, giving
            ' 10 - 0.194 × 15 ≈ 7.10.
            Case Is > 350   'beyond December
                FirstMonth = 0
                SecondMonth = 11
                FirstValueDay = 381
                SecondValueDay = 350
            Case Else
                ' Scans the midpoints in order and stops at the first one not below the day. Day
                ' 15 equals MidPoints(0), so the less-than branch can first be reached at m = 1
                ' and m - 1 stays in range.
                For m As Integer = 0 To 11
                    Select Case DayOfYear
                        ' A day exactly on a midpoint selects one month for both bounds, which
                        ' makes the day delta zero and returns that month's value.
                        Case MidPoints(m)
                            FirstMonth = m
                            SecondMonth = m
                            FirstValueDay = DayOfYear
                            SecondValueDay = DayOfYear
                            Exit For
                        ' Otherwise the day lies between the previous month's midpoint and this
                        ' one. For day 100 the scan stops at m = 3 (106), blending March (75) with
                        ' April (106).
                        Case Is < MidPoints(m)
                            FirstMonth = m
                            SecondMonth = m - 1
                            FirstValueDay = MidPoints(m)
                            SecondValueDay = MidPoints(m - 1)
                            Exit For
                    End Select
                Next m
        End Select

        '   Determine values for first month and
        '   second month...
        Select Case Variable
            ' For numeric variables this loads the two bounding monthly values. Flag and coat
            ' variables return immediately with the entry for the calendar month.
            Case "Temp"
                FirstValue = Temp(FirstMonth)
                SecondValue = Temp(SecondMonth)
            Case "Prev Temp"
                FirstValue = Prev_Temp(FirstMonth)
                SecondValue = Prev_Temp(SecondMonth)
            Case "Relative Humidity (%)"
                FirstValue = RH(FirstMonth)
                SecondValue = RH(SecondMonth)
            Case "Previous Relative Humidity (%)"
                FirstValue = Prev_RH(FirstMonth)
                SecondValue = Prev_RH(SecondMonth)
            Case "Wind Speed"
                FirstValue = Wind(FirstMonth)
                SecondValue = Wind(SecondMonth)
            Case "Prev Wind Speed"
                FirstValue = Prev_Wind(FirstMonth)
                SecondValue = Prev_Wind(SecondMonth)
            Case "Hours in Sun"
                FirstValue = HrsInSun(FirstMonth)
                SecondValue = HrsInSun(SecondMonth)
            Case "Previous Hours in Sun"
                FirstValue = Prev_HrsInSun(FirstMonth)
                SecondValue = Prev_HrsInSun(SecondMonth)

            ' Because flags and coat condition come from the calendar month, they switch on the
            ' first of a month rather than at its midpoint.
            Case "Storm Exposure?"
                Return StormExposure(Month)

            Case "Night Temp"
                Return MinNightTemp(Month)

            Case "Mud Depth"
                FirstValue = MudDepth(FirstMonth)
                SecondValue = MudDepth(SecondMonth)

            Case "Coat Condition"
                Return CoatCond(Month)

            Case "Hair Depth"
                FirstValue = HairDepth(FirstMonth)
                SecondValue = HairDepth(SecondMonth)

        End Select

        ' Returns defaults when no month pair was found, the same ones used when reading the date
        ' fails.
        If FirstMonth = -1 Or SecondMonth = -1 Then
            '   Error determining what months are to be used...
            Select Case Variable
                Case "Storm Exposure?", "Night Temp"
                    Return False
                Case "Coat Condition"
                    Return "Clean and Dry"
                Case Else
                    Return 0
            End Select
        End If

        '   Calculate slope...
        DayDelta = FirstValueDay - SecondValueDay
        ' Equal bounding days mean the date sits on a midpoint, so the stored Single is returned
        ' without clamping.
        If DayDelta = 0 Then
            Return FirstValue
        Else
            ValueDelta = FirstValue - SecondValue
            ' For day 100, with March Temp 10 and April Temp 16, the slope is 6 / 31 ≈ 0.194 per
            ' day and the value is 10 + 0.194 × (100 - 75) ≈ 14.84. That lies inside -50 to 50, so
            ' it is returned as is.
            Slope = ValueDelta / DayDelta

            '   Calculate interpolated value...
            InterpValue = SecondValue + Slope * (DayOfYear - SecondValueDay)

            '   Verify a value within bounds...
            Select Case Variable
                ' Each pair of names shares one range, and a value outside it is replaced by the
                ' nearer bound.
                Case "Temp", "Prev Temp"
                    If InterpValue < Temp_MIN Then
                        Return Temp_MIN
                    ElseIf InterpValue > Temp_MAX Then
                        Return Temp_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Relative Humidity (%)", "Previous Relative Humidity (%)"
                    If InterpValue < RH_MIN Then
                        Return RH_MIN
                    ElseIf InterpValue > RH_MAX Then
                        Return RH_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Wind Speed", "Prev Wind Speed"
                    If InterpValue < Wind_MIN Then
                        Return Wind_MIN
                    ElseIf InterpValue > Wind_MAX Then
                        Return Wind_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Hours in Sun", "Previous Hours in Sun"
                    If InterpValue < HrsInSun_MIN Then
                        Return HrsInSun_MIN
                    ElseIf InterpValue > HrsInSun_MAX Then
                        Return HrsInSun_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Mud Depth"
                    If InterpValue < MudDepth_MIN Then
                        Return MudDepth_MIN
                    ElseIf InterpValue > MudDepth_MAX Then
                        Return MudDepth_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Hair Depth"
                    If InterpValue < HairDepth_MIN Then
                        Return HairDepth_MIN
                    ElseIf InterpValue > HairDepth_MAX Then
                        Return HairDepth_MAX
                    Else
                        Return InterpValue
                    End If

            End Select
        End If
    End Function

    ''' <summary>
    ''' Gets environmental data value for the day of the year on which the Desired Minute falls
    ''' </summary>
    Public Function GetEnvDataOnDate(ByVal Variable As String,
                                     ByVal DesiredMinute As Long) As Object

        ' This overload mirrors the day-of-year one but works in minutes counted from the start of
        ' the year. The midpoints use the same unit, and the last entry again stands for the
        ' following January.
        Dim StartOfYear As Date
        Dim DesiredDate As Date
        Dim MidPoints() As Long = {22320, 64800, 107280, 151200,
                                   195120, 239040, 282960, 327600,
                                   371520, 415440, 459360, 503280,
                                   547920}

        Dim FirstValueMinute, SecondValueMinute As Long
        Dim FirstMonth, SecondMonth As Integer
        Dim FirstValue, SecondValue As Single
        Dim Slope As Single
        Dim MinuteDelta, ValueDelta As Single
        Dim Minute As Long
        Dim Month As Integer

        Dim InterpValue As Single

        FirstMonth = -1
        SecondMonth = -1
        FirstValueMinute = -1
        SecondValueMinute = -1
        FirstValue = -1
        SecondValue = -1
        InterpValue = -1

        Try
            '   Determine start of current year...
            Minute = DesiredMinute
            ' StartOfYear comes from the system clock's current year. The calendar month used for
            ' flags and coat condition can therefore shift with that year, for example in a leap
            ' year, while the interpolation uses the raw minute count and does not.
            StartOfYear = DateSerial(DatePart(DateInterval.Year, Now), 1, 1)

            '   Calculate specific date using this year's start
            '   + the number of minutes that have passed...
            DesiredDate = DateAdd(DateInterval.Minute, Minute, StartOfYear)

            '   From this specific date, isolate month value...
            Month = DatePart(DateInterval.Month, DesiredDate) - 1
        Catch ex As Exception
            Select Case Variable
                Case "Storm Exposure?", "Night Temp"
                    Return False
                Case "Coat Condition"
                    Return "Clean and Dry"
                Case Else
                    Return 0
            End Select
        End Try

        '   Determine desired day and month in relation to
        '   monthly data...
        Select Case Minute
            ' Minutes before January's midpoint, negative counts included, blend December, placed
            ' at -22320, with January at 22320. A minute of 0 lies exactly halfway, so each month
            ' gets equal weight.
            Case Is < 22320    'Start of Year
                FirstMonth = 0
                SecondMonth = 11
                FirstValueMinute = 22320
                SecondValueMinute = -22320
            ' Minutes after December's midpoint blend December at 503280 with January's values
            ' placed at 547920.
            Case Is > 503280    'End of Year
                FirstMonth = 0
                SecondMonth = 11
                FirstValueMinute = 547920
                SecondValueMinute = 503280
            Case Else
                ' Uses the same scan as the day overload. Minute is at least 22320 here and equals
                ' MidPoints(0) only at 22320, so m - 1 is never negative in the less-than branch.
                For m As Integer = 0 To 11
                    Select Case Minute
                        Case MidPoints(m)
                            FirstMonth = m
                            SecondMonth = m
                            FirstValueMinute = Minute
                            SecondValueMinute = Minute
                            Exit For
                        Case Is < MidPoints(m)
                            FirstMonth = m
                            SecondMonth = m - 1
                            FirstValueMinute = MidPoints(m)
                            SecondValueMinute = MidPoints(m - 1)
                            Exit For
                    End Select
                Next m
        End Select

        '   Determine values for first month and
        '   second month...
        Select Case Variable
            Case "Temp"
                FirstValue = Temp(FirstMonth)
                SecondValue = Temp(SecondMonth)
            Case "Prev Temp"
                FirstValue = Prev_Temp(FirstMonth)
                SecondValue = Prev_Temp(SecondMonth)
            Case "Relative Humidity (%)"
                FirstValue = RH(FirstMonth)
                SecondValue = RH(SecondMonth)
            Case "Previous Relative Humidity (%)"
                FirstValue = Prev_RH(FirstMonth)
                SecondValue = Prev_RH(SecondMonth)
            Case "Wind Speed"
                FirstValue = Wind(FirstMonth)
                SecondValue = Wind(SecondMonth)
            Case "Prev Wind Speed"
                FirstValue = Prev_Wind(FirstMonth)
                SecondValue = Prev_Wind(SecondMonth)
            Case "Hours in Sun"
                FirstValue = HrsInSun(FirstMonth)
                SecondValue = HrsInSun(SecondMonth)
            Case "Previous Hours in Sun"
                FirstValue = Prev_HrsInSun(FirstMonth)
                SecondValue = Prev_HrsInSun(SecondMonth)
            ' As in the day overload, flags and coat condition come from the calendar month
            ' without interpolation.
            Case "Storm Exposure?"
                Return StormExposure(Month)
            Case "Night Temp"
                Return MinNightTemp(Month)
            Case "Mud Depth"
                FirstValue = MudDepth(FirstMonth)
                SecondValue = MudDepth(SecondMonth)
            Case "Coat Condition"
                Return CoatCond(Month)
            Case "Hair Depth"
                FirstValue = HairDepth(FirstMonth)
                SecondValue = HairDepth(SecondMonth)
        End Select

        If FirstMonth = -1 Or SecondMonth = -1 Then
            '   Error determining what months are to be used...
            Select Case Variable
                Case "Storm Exposure?", "Night Temp"
                    Return False
                Case "Coat Condition"
                    Return "Clean and Dry"
                Case Else
                    Return 0
            End Select
        End If

        '   Calculate slope...
        MinuteDelta = FirstValueMinute - SecondValueMinute
        ' Equal bounding minutes mean the minute sits on a midpoint, so the stored value is
        ' returned unclamped.
        If MinuteDelta = 0 Then
            Return FirstValue
        Else
            ValueDelta = FirstValue - SecondValue
            ' Minute 86040 lies between February (64800) and March (107280). With Wind 4 and 8 the
            ' slope is 4 / 42480, giving 4 + 4 × 21240 / 42480 = 6.
            Slope = ValueDelta / MinuteDelta

            '   Calculate interpolated value...
            InterpValue = SecondValue + Slope * (Minute - SecondValueMinute)

            '   Verify a value within bounds...
            Select Case Variable
                Case "Temp", "Prev Temp"
                    If InterpValue < Temp_MIN Then
                        Return Temp_MIN
                    ElseIf InterpValue > Temp_MAX Then
                        Return Temp_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Relative Humidity (%)", "Previous Relative Humidity (%)"
                    If InterpValue < RH_MIN Then
                        Return RH_MIN
                    ElseIf InterpValue > RH_MAX Then
                        Return RH_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Wind Speed", "Prev Wind Speed"
                    If InterpValue < Wind_MIN Then
                        Return Wind_MIN
                    ElseIf InterpValue > Wind_MAX Then
                        Return Wind_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Hours in Sun", "Previous Hours in Sun"
                    If InterpValue < HrsInSun_MIN Then
                        Return HrsInSun_MIN
                    ElseIf InterpValue > HrsInSun_MAX Then
                        Return HrsInSun_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Mud Depth"
                    If InterpValue < MudDepth_MIN Then
                        Return MudDepth_MIN
                    ElseIf InterpValue > MudDepth_MAX Then
                        Return MudDepth_MAX
                    Else
                        Return InterpValue
                    End If

                Case "Hair Depth"
                    If InterpValue < HairDepth_MIN Then
                        Return HairDepth_MIN
                    ElseIf InterpValue > HairDepth_MAX Then
                        Return HairDepth_MAX
                    Else
                        Return InterpValue
                    End If

                ' A name outside the numeric list that reaches the clamping step returns 0.
                Case Else
                    Return 0

            End Select
        End If
    End Function

    ''' <summary>
    ''' Returns average value for the environmental variable across the
    ''' duration of the period between interval dates
    ''' </summary>
    ''' <param name="PeriodStartDate">datetime.day+1 //begin day after last current day calculation</param>
    ''' <param name="PeriodDays">System day value of difference when period ends minus period begins</param>
    Public Function GetEnvDataForPeriod(ByVal Variable As String,
                                        ByVal PeriodStartDate As Date,
                                        ByVal PeriodDays As Integer) _
                                            As Object

        ' Unlike the on-date getters, this averages the stepwise monthly values one day at a time.
        ' A period inside one month returns that month's value, and a period spanning months
        ' weights each month by how many of its days fall inside.
        Dim ObservedDate As Date
        Dim m As Integer
        Dim Sum As Single = 0
        Dim CoatCond As String
        Dim CacheVal As Single
        Dim retValue As Single

        '   Initialize cumulative variables...
        ObservedDate = PeriodStartDate
        ' Starting one day early lets the loop advance before reading. The first day counted is
        ' therefore PeriodStartDate itself and the last is PeriodStartDate plus PeriodDays minus
        ' one.
        ObservedDate = DateAdd(DateInterval.Day, -1, PeriodStartDate)

        For Day_Num As Integer = 1 To PeriodDays
            '   Increment to next day and determine month...
            ObservedDate = DateAdd(DateInterval.Day, 1, ObservedDate)
            ' Converts the calendar month to the 0-based array index.
            m = DatePart(DateInterval.Month, ObservedDate) - 1

            '   Add to cummulative sum for specified variable...
            '   While doing so, determine if variable is boolean and
            '   apply correctly...
            Select Case Variable
                Case "Temp"
                    retValue = Temp(m)
                Case "Prev Temp"
                    retValue = Prev_Temp(m)
                Case "Relative Humidity (%)"
                    retValue = RH(m)
                Case "Previous Relative Humidity (%)"
                    retValue = Prev_RH(m)
                Case "Wind Speed"
                    retValue = Wind(m)
                Case "Prev Wind Speed"
                    retValue = Prev_Wind(m)
                Case "Hours in Sun"
                    retValue = HrsInSun(m)
                Case "Previous Hours in Sun"
                    retValue = Prev_HrsInSun(m)
                ' Flags are counted as 1 or 0, so their average is the fraction of days on which
                ' the flag is set.
                Case "Storm Exposure?"
                    If StormExposure(m) = False Then
                        retValue = 0
                    Else
                        retValue = 1
                    End If
                Case "Night Temp"
                    If MinNightTemp(m) = False Then
                        retValue = 0
                    Else
                        retValue = 1
                    End If
                Case "Mud Depth"
                    retValue = MudDepth(m)
                Case "Coat Condition"
                    ' Coat labels are turned into scores so they can be averaged; the mean score
                    ' is mapped back to a label after the loop.
                    Select Case Me.CoatCond(m)
                        Case "Clean and Dry"
                            retValue = 1.0F
                        Case "Mud on Legs"
                            retValue = 0.8F
                        Case "Mud on Body"
                            retValue = 0.6F
                        Case "Heavily Covered"
                            retValue = 0.2F
                    End Select

                Case "Hair Depth"
                    retValue = HairDepth(m)
            End Select
            ' Sum gains one term per day, giving PeriodDays terms in all.
            Sum += retValue
        Next Day_Num

        '   Determine average value...
        CacheVal = (Sum / PeriodDays)

        '   Verify overall value falls within expected ranges...
        Select Case Variable
            ' The mean is Sum divided by PeriodDays. For example, 10 days of Temp 12 followed by
            ' 20 days of Temp 18 average (120 + 360) / 30 = 16.
            Case "Temp", "Prev Temp"
                If CacheVal < Temp_MIN Then
                    Return Temp_MIN
                ElseIf CacheVal > Temp_MAX Then
                    Return Temp_MAX
                Else
                    Return CacheVal
                End If

            Case "Relative Humidity (%)", "Previous Relative Humidity (%)"
                If CacheVal < RH_MIN Then
                    Return RH_MIN
                ElseIf CacheVal > RH_MAX Then
                    Return RH_MAX
                Else
                    Return CacheVal
                End If

            Case "Wind Speed", "Prev Wind Speed"
                If CacheVal < Wind_MIN Then
                    Return Wind_MIN
                ElseIf CacheVal > Wind_MAX Then
                    Return Wind_MAX
                Else
                    Return CacheVal
                End If

            Case "Hours in Sun", "Previous Hours in Sun"
                If CacheVal < HrsInSun_MIN Then
                    Return HrsInSun_MIN
                ElseIf CacheVal > HrsInSun_MAX Then
                    Return HrsInSun_MAX
                Else
                    Return CacheVal
                End If

            ' The flag is True only when set on more than half the days. Exactly half, such as 5
            ' of 10, averages 0.5 and returns False.
            Case "Storm Exposure?"
                If CacheVal <= 0.5 Then
                    Return False
                Else
                    Return True
                End If

            ' Uses the same more-than-half rule as storm exposure.
            Case "Night Temp"
                If CacheVal <= 0.5 Then
                    Return False
                Else
                    Return True
                End If

            Case "Mud Depth"
                If CacheVal < MudDepth_MIN Then
                    Return MudDepth_MIN
                ElseIf CacheVal > MudDepth_MAX Then
                    Return MudDepth_MAX
                Else
                    Return CacheVal
                End If

            ' The mean score maps back to a label using cut-offs of 0.9, 0.7 and 0.4. Three "Clean
            ' and Dry" days (1.0) and two "Mud on Body" days (0.6) average 4.2 / 5 = 0.84, which
            ' gives "Mud on Legs".
            Case "Coat Condition"
                If CacheVal >= 0.9 Then
                    Return "Clean and Dry"
                ElseIf CacheVal >= 0.7 Then
                    Return "Mud on Legs"
                ElseIf CacheVal >= 0.4 Then
                    Return "Mud on Body"
                Else
                    Return "Heavily Covered"
                End If

            Case "Hair Depth"
                If CacheVal < HairDepth_MIN Then
                    Return HairDepth_MIN
                ElseIf CacheVal > HairDepth_MAX Then
                    Return HairDepth_MAX
                Else
                    Return CacheVal
                End If

            ' A name not listed above returns 0.
            Case Else
                Return 0

        End Select
    End Function

End Class
