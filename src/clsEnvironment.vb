''' <summary>
''' Holds one named environment profile: twelve monthly values each for temperature, wind speed, mud
''' depth, coat condition and hair depth, plus an ID, index, notes and update time. Callers fill the
''' monthly values through plain properties, which store whatever they are given. The values are
''' read back for a date through the On-Date functions, which pick the field matching the date's
''' month. Every numeric On-Date function replaces a value outside its constant range with the
''' constant default, so stored data may be out of range but returned numbers are not. A second
''' constructor clones an existing profile under a new name.
''' </summary>
Public Class clsEnvironment

#Region "Constants"
    ''' <summary>Minimum temp (C) allowed to be entered</summary>
    Private Const MINTEMP As Integer = -50
    ''' <summary>Maximum temp (C) allowed to be entered</summary>
    Private Const MAXTEMP As Integer = 70
    ''' <summary>Default temp (C) to be used</summary>
    Private Const DEFAULTTEMP As Double = 11.5
    ''' <summary>Minimum wind speed (kph) allowed to be entered</summary>
    Private Const MINWINDSPD As Integer = 0
    ''' <summary>Maximum wind speed (kph) allowed to be entered</summary>
    Private Const MAXWINDSPD As Integer = 100
    ''' <summary>Default wind speed (kph) value to be used</summary>
    Private Const DEFAULTWINDSPD As Integer = 0
    ''' <summary>Minimum mud depth (cm) allowed to be entered</summary>
    Private Const MINMUDDEPTH As Integer = 0
    ''' <summary>Maximum mud depth (cm) allowed to be entered</summary>
    Private Const MAXMUDDEPTH As Integer = 100
    ''' <summary>Default mud depth (cm) value to be used</summary>
    Private Const DEFAULTMUDDEPTH As Integer = 0
    ''' <summary>Default coat condition to be used</summary>
    Private Const DEFAULTCOATCOND As String = "Clean and Dry"
    ''' <summary>Minimum hair depth (cm) allowed to be entered</summary>
    Private Const MINHAIRDEPTH As Integer = 0
    ''' <summary>Maximum hair depth (cm) allowed to be entered</summary>
    Private Const MAXHAIRDEPTH As Integer = 20
    ''' <summary>Default hair depth (cm) value to be used</summary>
    Private Const DEFAULTHAIRDEPTH As Integer = 1
#End Region

#Region "Fields"
    ''' <summary>
    ''' Neither constructor assigns this, so it stays 0 until a caller sets EnvID. The copy
    ''' constructor does not carry it over, so a clone also starts at 0 and cannot be told apart
    ''' from a fresh profile by ID alone.
    ''' </summary>
    Private _EnvID As Long
    ''' <summary>
    ''' Set from the argument by the name constructor. The copy constructor derives it instead,
    ''' prefixing the source name with "Copy of " when no distinct name is supplied.
    ''' </summary>
    Private _EnvName As String
    ''' <summary>
    ''' Never set by the name constructor, so it starts at 0. The copy constructor copies it
    ''' unchanged, so a clone shares its source's index.
    ''' </summary>
    Private _EnvIndex As Integer
    ''' <summary>
    ''' Both constructors stamp this with Now(), time of day included. Nothing in the class updates
    ''' it when a property changes later, so it reflects construction unless a caller sets it.
    ''' </summary>
    Private _LastUpdateDate As Date
    ''' <summary>
    ''' Set to an empty string by the name constructor and copied by the copy constructor. After
    ''' either constructor it is therefore not Nothing unless the source's Notes was Nothing.
    ''' </summary>
    Private _Notes As String

    ''' <summary>
    ''' Monthly temperatures, in Celsius per the constants' comments, one field per calendar month.
    ''' GetTempOnDate maps month numbers 1 to 12 onto these in order from January. Any month never
    ''' set stays 0.
    ''' </summary>
    Private _JanTemp As Single
    Private _FebTemp As Single
    Private _MarTemp As Single
    Private _AprTemp As Single
    Private _MayTemp As Single
    Private _JunTemp As Single
    Private _JulTemp As Single
    Private _AugTemp As Single
    Private _SepTemp As Single
    Private _OctTemp As Single
    Private _NovTemp As Single
    Private _DecTemp As Single

    ''' <summary>
    ''' Monthly wind speeds in kph. GetWindSpdOnDate reads them and replaces any value outside 0 to
    ''' 100 with 0.
    ''' </summary>
    Private _JanWindSpd As Single
    Private _FebWindSpd As Single
    Private _MarWindSpd As Single
    Private _AprWindSpd As Single
    Private _MayWindSpd As Single
    Private _JunWindSpd As Single
    Private _JulWindSpd As Single
    Private _AugWindSpd As Single
    Private _SepWindSpd As Single
    Private _OctWindSpd As Single
    Private _NovWindSpd As Single
    Private _DecWindSpd As Single

    ''' <summary>
    ''' Monthly mud depths in cm. GetMudDepthOnDate reads them and replaces any value outside 0 to
    ''' 100 with 0.
    ''' </summary>
    Private _JanMudDepth As Single
    Private _FebMudDepth As Single
    Private _MarMudDepth As Single
    Private _AprMudDepth As Single
    Private _MayMudDepth As Single
    Private _JunMudDepth As Single
    Private _JulMudDepth As Single
    Private _AugMudDepth As Single
    Private _SepMudDepth As Single
    Private _OctMudDepth As Single
    Private _NovMudDepth As Single
    Private _DecMudDepth As Single

    ''' <summary>
    ''' Monthly coat condition text. Unlike the numeric groups, these start as Nothing after the
    ''' name constructor, and GetCoatCondOnDate returns them without any check.
    ''' </summary>
    Private _JanCoatCond As String
    Private _FebCoatCond As String
    Private _MarCoatCond As String
    Private _AprCoatCond As String
    Private _MayCoatCond As String
    Private _JunCoatCond As String
    Private _JulCoatCond As String
    Private _AugCoatCond As String
    Private _SepCoatCond As String
    Private _OctCoatCond As String
    Private _NovCoatCond As String
    Private _DecCoatCond As String

    ''' <summary>
    ''' Monthly hair depths in cm. GetHairDepthOnDate accepts 0 to 20 and substitutes 1 for anything
    ''' else, so an unset month's 0 is returned as 0.
    ''' </summary>
    Private _JanHairDepth As Single
    Private _FebHairDepth As Single
    Private _MarHairDepth As Single
    Private _AprHairDepth As Single
    Private _MayHairDepth As Single
    Private _JunHairDepth As Single
    Private _JulHairDepth As Single
    Private _AugHairDepth As Single
    Private _SepHairDepth As Single
    Private _OctHairDepth As Single
    Private _NovHairDepth As Single
    Private _DecHairDepth As Single
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' EnvID and every property that follows are pass-throughs with no validation and no side
    ''' effects. Setting one does not touch LastUpdateDate.
    ''' </summary>
    Public Property EnvID() As Long
        Get
            Return _EnvID
        End Get
        Set(ByVal value As Long)
            _EnvID = value
        End Set
    End Property
    Public Property EnvName() As String
        Get
            Return _EnvName
        End Get
        Set(ByVal value As String)
            _EnvName = value
        End Set
    End Property
    Public Property EnvIndex() As Integer
        Get
            Return _EnvIndex
        End Get
        Set(ByVal value As Integer)
            _EnvIndex = value
        End Set
    End Property
    ''' <summary>
    ''' Writable by callers, so a caller that edits monthly values and wants the timestamp to follow
    ''' must assign it here.
    ''' </summary>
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

    ''' <summary>
    ''' The monthly setters accept any Single, including values outside the ranges in the constants.
    ''' The range is applied only when a value is read through the matching On-Date function. This
    ''' getter can therefore return a value that GetTempOnDate would replace with 11.5.
    ''' </summary>
    Public Property JanTemp() As Single
        Get
            Return _JanTemp
        End Get
        Set(ByVal value As Single)
            _JanTemp = value
        End Set
    End Property
    Public Property FebTemp() As Single
        Get
            Return _FebTemp
        End Get
        Set(ByVal value As Single)
            _FebTemp = value
        End Set
    End Property
    Public Property MarTemp() As Single
        Get
            Return _MarTemp
        End Get
        Set(ByVal value As Single)
            _MarTemp = value
        End Set
    End Property
    Public Property AprTemp() As Single
        Get
            Return _AprTemp
        End Get
        Set(ByVal value As Single)
            _AprTemp = value
        End Set
    End Property
    Public Property MayTemp() As Single
        Get
            Return _MayTemp
        End Get
        Set(ByVal value As Single)
            _MayTemp = value
        End Set
    End Property
    Public Property JunTemp() As Single
        Get
            Return _JunTemp
        End Get
        Set(ByVal value As Single)
            _JunTemp = value
        End Set
    End Property
    Public Property JulTemp() As Single
        Get
            Return _JulTemp
        End Get
        Set(ByVal value As Single)
            _JulTemp = value
        End Set
    End Property
    Public Property AugTemp() As Single
        Get
            Return _AugTemp
        End Get
        Set(ByVal value As Single)
            _AugTemp = value
        End Set
    End Property
    Public Property SepTemp() As Single
        Get
            Return _SepTemp
        End Get
        Set(ByVal value As Single)
            _SepTemp = value
        End Set
    End Property
    Public Property OctTemp() As Single
        Get
            Return _OctTemp
        End Get
        Set(ByVal value As Single)
            _OctTemp = value
        End Set
    End Property
    Public Property NovTemp() As Single
        Get
            Return _NovTemp
        End Get
        Set(ByVal value As Single)
            _NovTemp = value
        End Set
    End Property
    Public Property DecTemp() As Single
        Get
            Return _DecTemp
        End Get
        Set(ByVal value As Single)
            _DecTemp = value
        End Set
    End Property

    ''' <summary>
    ''' Raw stored wind speed; GetWindSpdOnDate is the range-checked read of the same field.
    ''' </summary>
    Public Property JanWindSpd() As Single
        Get
            Return _JanWindSpd
        End Get
        Set(ByVal value As Single)
            _JanWindSpd = value
        End Set
    End Property
    Public Property FebWindSpd() As Single
        Get
            Return _FebWindSpd
        End Get
        Set(ByVal value As Single)
            _FebWindSpd = value
        End Set
    End Property
    Public Property MarWindSpd() As Single
        Get
            Return _MarWindSpd
        End Get
        Set(ByVal value As Single)
            _MarWindSpd = value
        End Set
    End Property
    Public Property AprWindSpd() As Single
        Get
            Return _AprWindSpd
        End Get
        Set(ByVal value As Single)
            _AprWindSpd = value
        End Set
    End Property
    Public Property MayWindSpd() As Single
        Get
            Return _MayWindSpd
        End Get
        Set(ByVal value As Single)
            _MayWindSpd = value
        End Set
    End Property
    Public Property JunWindSpd() As Single
        Get
            Return _JunWindSpd
        End Get
        Set(ByVal value As Single)
            _JunWindSpd = value
        End Set
    End Property
    Public Property JulWindSpd() As Single
        Get
            Return _JulWindSpd
        End Get
        Set(ByVal value As Single)
            _JulWindSpd = value
        End Set
    End Property
    Public Property AugWindSpd() As Single
        Get
            Return _AugWindSpd
        End Get
        Set(ByVal value As Single)
            _AugWindSpd = value
        End Set
    End Property
    Public Property SepWindSpd() As Single
        Get
            Return _SepWindSpd
        End Get
        Set(ByVal value As Single)
            _SepWindSpd = value
        End Set
    End Property
    Public Property OctWindSpd() As Single
        Get
            Return _OctWindSpd
        End Get
        Set(ByVal value As Single)
            _OctWindSpd = value
        End Set
    End Property
    Public Property NovWindSpd() As Single
        Get
            Return _NovWindSpd
        End Get
        Set(ByVal value As Single)
            _NovWindSpd = value
        End Set
    End Property
    Public Property DecWindSpd() As Single
        Get
            Return _DecWindSpd
        End Get
        Set(ByVal value As Single)
            _DecWindSpd = value
        End Set
    End Property

    ''' <summary>
    ''' Raw stored mud depth; GetMudDepthOnDate is the range-checked read of the same field.
    ''' </summary>
    Public Property JanMudDepth() As Single
        Get
            Return _JanMudDepth
        End Get
        Set(ByVal value As Single)
            _JanMudDepth = value
        End Set
    End Property
    Public Property FebMudDepth() As Single
        Get
            Return _FebMudDepth
        End Get
        Set(ByVal value As Single)
            _FebMudDepth = value
        End Set
    End Property
    Public Property MarMudDepth() As Single
        Get
            Return _MarMudDepth
        End Get
        Set(ByVal value As Single)
            _MarMudDepth = value
        End Set
    End Property
    Public Property AprMudDepth() As Single
        Get
            Return _AprMudDepth
        End Get
        Set(ByVal value As Single)
            _AprMudDepth = value
        End Set
    End Property
    Public Property MayMudDepth() As Single
        Get
            Return _MayMudDepth
        End Get
        Set(ByVal value As Single)
            _MayMudDepth = value
        End Set
    End Property
    Public Property JunMudDepth() As Single
        Get
            Return _JunMudDepth
        End Get
        Set(ByVal value As Single)
            _JunMudDepth = value
        End Set
    End Property
    Public Property JulMudDepth() As Single
        Get
            Return _JulMudDepth
        End Get
        Set(ByVal value As Single)
            _JulMudDepth = value
        End Set
    End Property
    Public Property AugMudDepth() As Single
        Get
            Return _AugMudDepth
        End Get
        Set(ByVal value As Single)
            _AugMudDepth = value
        End Set
    End Property
    Public Property SepMudDepth() As Single
        Get
            Return _SepMudDepth
        End Get
        Set(ByVal value As Single)
            _SepMudDepth = value
        End Set
    End Property
    Public Property OctMudDepth() As Single
        Get
            Return _OctMudDepth
        End Get
        Set(ByVal value As Single)
            _OctMudDepth = value
        End Set
    End Property
    Public Property NovMudDepth() As Single
        Get
            Return _NovMudDepth
        End Get
        Set(ByVal value As Single)
            _NovMudDepth = value
        End Set
    End Property
    Public Property DecMudDepth() As Single
        Get
            Return _DecMudDepth
        End Get
        Set(ByVal value As Single)
            _DecMudDepth = value
        End Set
    End Property

    ''' <summary>
    ''' Any string, Nothing included, is stored and later returned as is by GetCoatCondOnDate.
    ''' </summary>
    Public Property JanCoatCond() As String
        Get
            Return _JanCoatCond
        End Get
        Set(ByVal value As String)
            _JanCoatCond = value
        End Set
    End Property
    Public Property FebCoatCond() As String
        Get
            Return _FebCoatCond
        End Get
        Set(ByVal value As String)
            _FebCoatCond = value
        End Set
    End Property
    Public Property MarCoatCond() As String
        Get
            Return _MarCoatCond
        End Get
        Set(ByVal value As String)
            _MarCoatCond = value
        End Set
    End Property
    Public Property AprCoatCond() As String
        Get
            Return _AprCoatCond
        End Get
        Set(ByVal value As String)
            _AprCoatCond = value
        End Set
    End Property
    Public Property MayCoatCond() As String
        Get
            Return _MayCoatCond
        End Get
        Set(ByVal value As String)
            _MayCoatCond = value
        End Set
    End Property
    Public Property JunCoatCond() As String
        Get
            Return _JunCoatCond
        End Get
        Set(ByVal value As String)
            _JunCoatCond = value
        End Set
    End Property
    Public Property JulCoatCond() As String
        Get
            Return _JulCoatCond
        End Get
        Set(ByVal value As String)
            _JulCoatCond = value
        End Set
    End Property
    Public Property AugCoatCond() As String
        Get
            Return _AugCoatCond
        End Get
        Set(ByVal value As String)
            _AugCoatCond = value
        End Set
    End Property
    Public Property SepCoatCond() As String
        Get
            Return _SepCoatCond
        End Get
        Set(ByVal value As String)
            _SepCoatCond = value
        End Set
    End Property
    Public Property OctCoatCond() As String
        Get
            Return _OctCoatCond
        End Get
        Set(ByVal value As String)
            _OctCoatCond = value
        End Set
    End Property
    Public Property NovCoatCond() As String
        Get
            Return _NovCoatCond
        End Get
        Set(ByVal value As String)
            _NovCoatCond = value
        End Set
    End Property
    Public Property DecCoatCond() As String
        Get
            Return _DecCoatCond
        End Get
        Set(ByVal value As String)
            _DecCoatCond = value
        End Set
    End Property

    ''' <summary>
    ''' Raw stored hair depth; GetHairDepthOnDate is the range-checked read, with 1 as its
    ''' substitute.
    ''' </summary>
    Public Property JanHairDepth() As Single
        Get
            Return _JanHairDepth
        End Get
        Set(ByVal value As Single)
            _JanHairDepth = value
        End Set
    End Property
    Public Property FebHairDepth() As Single
        Get
            Return _FebHairDepth
        End Get
        Set(ByVal value As Single)
            _FebHairDepth = value
        End Set
    End Property
    Public Property MarHairDepth() As Single
        Get
            Return _MarHairDepth
        End Get
        Set(ByVal value As Single)
            _MarHairDepth = value
        End Set
    End Property
    Public Property AprHairDepth() As Single
        Get
            Return _AprHairDepth
        End Get
        Set(ByVal value As Single)
            _AprHairDepth = value
        End Set
    End Property
    Public Property MayHairDepth() As Single
        Get
            Return _MayHairDepth
        End Get
        Set(ByVal value As Single)
            _MayHairDepth = value
        End Set
    End Property
    Public Property JunHairDepth() As Single
        Get
            Return _JunHairDepth
        End Get
        Set(ByVal value As Single)
            _JunHairDepth = value
        End Set
    End Property
    Public Property JulHairDepth() As Single
        Get
            Return _JulHairDepth
        End Get
        Set(ByVal value As Single)
            _JulHairDepth = value
        End Set
    End Property
    Public Property AugHairDepth() As Single
        Get
            Return _AugHairDepth
        End Get
        Set(ByVal value As Single)
            _AugHairDepth = value
        End Set
    End Property
    Public Property SepHairDepth() As Single
        Get
            Return _SepHairDepth
        End Get
        Set(ByVal value As Single)
            _SepHairDepth = value
        End Set
    End Property
    Public Property OctHairDepth() As Single
        Get
            Return _OctHairDepth
        End Get
        Set(ByVal value As Single)
            _OctHairDepth = value
        End Set
    End Property
    Public Property NovHairDepth() As Single
        Get
            Return _NovHairDepth
        End Get
        Set(ByVal value As Single)
            _NovHairDepth = value
        End Set
    End Property
    Public Property DecHairDepth() As Single
        Get
            Return _DecHairDepth
        End Get
        Set(ByVal value As Single)
            _DecHairDepth = value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Creates a profile with only the name, a timestamp and empty notes set. Every monthly number
    ''' starts at 0 and every coat condition at Nothing. For a fresh profile, GetTempOnDate returns
    ''' 0 and GetHairDepthOnDate returns 0 rather than its default of 1, since 0 is inside both
    ''' ranges. GetCoatCondOnDate returns Nothing.
    ''' </summary>
    Public Sub New(ByVal EnvName As String)
        _EnvName = EnvName
        _LastUpdateDate = Now()
        _Notes = ""
    End Sub

    Public Sub New(ByVal ExistingEnvTemplate As clsEnvironment, Optional ByVal newName As String = "")
        ' An empty name, or one equal to the source's, would give the clone its source's name, so
        ' both fall back to a prefixed name. For a source named "Winter Pen", passing "" or
        ' "Winter Pen" yields "Copy of Winter Pen"; any other name is used as given. This line
        ' reads the template, so it must not be Nothing.
        If newName = ExistingEnvTemplate.EnvName Or newName = "" Then
            newName = "Copy of " & ExistingEnvTemplate.EnvName
        End If

        ' Reads each value through the source's public properties, so the clone receives the raw
        ' stored values, out-of-range ones included. EnvID is not copied. LastUpdateDate takes the
        ' current time rather than the source's stamp, so the clone looks newer than its source.
        With ExistingEnvTemplate
            _EnvName = newName
            _EnvIndex = .EnvIndex
            _LastUpdateDate = Now()
            _Notes = .Notes

            _JanTemp = .JanTemp
            _FebTemp = .FebTemp
            _MarTemp = .MarTemp
            _AprTemp = .AprTemp
            _MayTemp = .MayTemp
            _JunTemp = .JunTemp
            _JulTemp = .JulTemp
            _AugTemp = .AugTemp
            _SepTemp = .SepTemp
            _OctTemp = .OctTemp
            _NovTemp = .NovTemp
            _DecTemp = .DecTemp

            _JanWindSpd = .JanWindSpd
            _FebWindSpd = .FebWindSpd
            _MarWindSpd = .MarWindSpd
            _AprWindSpd = .AprWindSpd
            _MayWindSpd = .MayWindSpd
            _JunWindSpd = .JunWindSpd
            _JulWindSpd = .JulWindSpd
            _AugWindSpd = .AugWindSpd
            _SepWindSpd = .SepWindSpd
            _OctWindSpd = .OctWindSpd
            _NovWindSpd = .NovWindSpd
            _DecWindSpd = .DecWindSpd

            _JanMudDepth = .JanMudDepth
            _FebMudDepth = .FebMudDepth
            _MarMudDepth = .MarMudDepth
            _AprMudDepth = .AprMudDepth
            _MayMudDepth = .MayMudDepth
            _JunMudDepth = .JunMudDepth
            _JulMudDepth = .JulMudDepth
            _AugMudDepth = .AugMudDepth
            _SepMudDepth = .SepMudDepth
            _OctMudDepth = .OctMudDepth
            _NovMudDepth = .NovMudDepth
            _DecMudDepth = .DecMudDepth

            _JanCoatCond = .JanCoatCond
            _FebCoatCond = .FebCoatCond
            _MarCoatCond = .MarCoatCond
            _AprCoatCond = .AprCoatCond
            _MayCoatCond = .MayCoatCond
            _JunCoatCond = .JunCoatCond
            _JulCoatCond = .JulCoatCond
            _AugCoatCond = .AugCoatCond
            _SepCoatCond = .SepCoatCond
            _OctCoatCond = .OctCoatCond
            _NovCoatCond = .NovCoatCond
            _DecCoatCond = .DecCoatCond

            _JanHairDepth = .JanHairDepth
            _FebHairDepth = .FebHairDepth
            _MarHairDepth = .MarHairDepth
            _AprHairDepth = .AprHairDepth
            _MayHairDepth = .MayHairDepth
            _JunHairDepth = .JunHairDepth
            _JulHairDepth = .JulHairDepth
            _AugHairDepth = .AugHairDepth
            _SepHairDepth = .SepHairDepth
            _OctHairDepth = .OctHairDepth
            _NovHairDepth = .NovHairDepth
            _DecHairDepth = .DecHairDepth
        End With
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Returns the temperature for the calendar month of DesiredDate; year and day are ignored, so
    ''' every date in a month gives the same value. A stored value outside MINTEMP to MAXTEMP, both
    ''' inclusive, is replaced by DEFAULTTEMP. With JanTemp at 85, any January date returns 11.5,
    ''' while stored values of exactly -50 or 70 are returned unchanged.
    ''' </summary>
    Public Function GetTempOnDate(ByVal DesiredDate As Date) As Single
        ' DatePart yields 1 to 12 for any Date, so for a valid Date the default arrives only
        ' through the range check below, not through Case Else.
        Dim month As Integer = DatePart(DateInterval.Month, DesiredDate)
        ' DEFAULTTEMP is a Double narrowed to Single here; 11.5 is exactly representable in
        ' binary, so no precision is lost.
        Dim temp As Single = DEFAULTTEMP
        Select Case month
            Case 1
                temp = _JanTemp
            Case 2
                temp = _FebTemp
            Case 3
                temp = _MarTemp
            Case 4
                temp = _AprTemp
            Case 5
                temp = _MayTemp
            Case 6
                temp = _JunTemp
            Case 7
                temp = _JulTemp
            Case 8
                temp = _AugTemp
            Case 9
                temp = _SepTemp
            Case 10
                temp = _OctTemp
            Case 11
                temp = _NovTemp
            Case 12
                temp = _DecTemp
            Case Else
                temp = DEFAULTTEMP
        End Select
        ' Both bounds are inclusive, so only values strictly below -50 or strictly above 70 are
        ' replaced.
        If temp < MINTEMP Or temp > MAXTEMP Then temp = DEFAULTTEMP
        Return temp
    End Function
    ''' <summary>
    ''' Same month lookup as GetTempOnDate, applied to wind speeds. A stored -5 or 120 for the
    ''' date's month returns 0, while 0 and 100 are returned as stored.
    ''' </summary>
    Public Function GetWindSpdOnDate(ByVal DesiredDate As Date) As Single
        Dim month As Integer = DatePart(DateInterval.Month, DesiredDate)
        Dim wSpd As Single = DEFAULTWINDSPD
        Select Case month
            Case 1
                wSpd = _JanWindSpd
            Case 2
                wSpd = _FebWindSpd
            Case 3
                wSpd = _MarWindSpd
            Case 4
                wSpd = _AprWindSpd
            Case 5
                wSpd = _MayWindSpd
            Case 6
                wSpd = _JunWindSpd
            Case 7
                wSpd = _JulWindSpd
            Case 8
                wSpd = _AugWindSpd
            Case 9
                wSpd = _SepWindSpd
            Case 10
                wSpd = _OctWindSpd
            Case 11
                wSpd = _NovWindSpd
            Case 12
                wSpd = _DecWindSpd
            Case Else
                wSpd = DEFAULTWINDSPD
        End Select
        ' The default equals the lower bound, so a returned 0 may be a real calm month or a
        ' replaced out-of-range value.
        If wSpd < MINWINDSPD Or wSpd > MAXWINDSPD Then wSpd = DEFAULTWINDSPD
        Return wSpd
    End Function
    ''' <summary>
    ''' Same month lookup, applied to mud depth. A stored 150 returns 0 and a stored 100 is kept. As
    ''' with wind, a replaced value is indistinguishable from a stored zero.
    ''' </summary>
    Public Function GetMudDepthOnDate(ByVal DesiredDate As Date) As Single
        Dim month As Integer = DatePart(DateInterval.Month, DesiredDate)
        Dim mud As Single = DEFAULTMUDDEPTH
        Select Case month
            Case 1
                mud = _JanMudDepth
            Case 2
                mud = _FebMudDepth
            Case 3
                mud = _MarMudDepth
            Case 4
                mud = _AprMudDepth
            Case 5
                mud = _MayMudDepth
            Case 6
                mud = _JunMudDepth
            Case 7
                mud = _JulMudDepth
            Case 8
                mud = _AugMudDepth
            Case 9
                mud = _SepMudDepth
            Case 10
                mud = _OctMudDepth
            Case 11
                mud = _NovMudDepth
            Case 12
                mud = _DecMudDepth
            Case Else
                mud = DEFAULTMUDDEPTH
        End Select
        If mud < MINMUDDEPTH Or mud > MAXMUDDEPTH Then mud = DEFAULTMUDDEPTH
        Return mud
    End Function
    ''' <summary>
    ''' Returns the stored text for the date's month with no range or emptiness check. An unset
    ''' month gives Nothing and an empty string comes back as is. DEFAULTCOATCOND is reached only
    ''' through Case Else, which a valid Date does not hit.
    ''' </summary>
    Public Function GetCoatCondOnDate(ByVal DesiredDate As Date) As String
        Dim month As Integer = DatePart(DateInterval.Month, DesiredDate)
        Dim coat As String = DEFAULTCOATCOND
        Select Case month
            Case 1
                coat = _JanCoatCond
            Case 2
                coat = _FebCoatCond
            Case 3
                coat = _MarCoatCond
            Case 4
                coat = _AprCoatCond
            Case 5
                coat = _MayCoatCond
            Case 6
                coat = _JunCoatCond
            Case 7
                coat = _JulCoatCond
            Case 8
                coat = _AugCoatCond
            Case 9
                coat = _SepCoatCond
            Case 10
                coat = _OctCoatCond
            Case 11
                coat = _NovCoatCond
            Case 12
                coat = _DecCoatCond
            Case Else
                coat = DEFAULTCOATCOND
        End Select
        Return coat
    End Function
    ''' <summary>
    ''' Hair depth for the date's month, kept within 0 to 20; a stored 25 or -1 returns 1. Here the
    ''' default is not the lower bound, so an out-of-range value returns 1 while a never-set month
    ''' returns 0.
    ''' </summary>
    Public Function GetHairDepthOnDate(ByVal DesiredDate As Date) As Single
        Dim month As Integer = DatePart(DateInterval.Month, DesiredDate)
        Dim hair As Single = DEFAULTHAIRDEPTH
        Select Case month
            Case 1
                hair = _JanHairDepth
            Case 2
                hair = _FebHairDepth
            Case 3
                hair = _MarHairDepth
            Case 4
                hair = _AprHairDepth
            Case 5
                hair = _MayHairDepth
            Case 6
                hair = _JunHairDepth
            Case 7
                hair = _JulHairDepth
            Case 8
                hair = _AugHairDepth
            Case 9
                hair = _SepHairDepth
            Case 10
                hair = _OctHairDepth
            Case 11
                hair = _NovHairDepth
            Case 12
                hair = _DecHairDepth
            Case Else
                hair = DEFAULTHAIRDEPTH
        End Select
        ' Both bounds are inclusive: a stored 20 is kept and 20.5 becomes 1.
        If hair < MINHAIRDEPTH Or hair > MAXHAIRDEPTH Then hair = DEFAULTHAIRDEPTH
        Return hair
    End Function
#End Region

End Class
