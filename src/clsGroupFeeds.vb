''' <summary>
''' Rolls a cattle group's per-period feed records up into whole-group totals for each feed position
''' and into dry-matter-weighted nutrient levels for the ration as a whole. The constructor copies
''' the group's identity and its two feed ID lists. It then sums every period's per-feed amounts and
''' costs into three parallel lists and weights each period's nutrient levels by that period's total
''' dry matter fed. Finally it divides those weighted sums by the grand totals. The two MaxCost
''' properties find the feed position with the highest summed cost and map it through the ID lists,
''' so list index n must mean the same feed everywhere.
''' </summary>
Public Class clsGroupFeeds

#Region "Initialize"

    Public Sub New(ByVal CG As clsCattleGroup)

        With CG
            _GroupID = .GroupID
            _GroupName = .GroupName
            _GroupArrivalDate = .GroupArrivalDate
            ProFeedID = CG.GroupProFeedIDs
            FLFeedID = CG.GroupFLFeedIDs

            Dim GrpFD As List(Of clsPeriodFeeds) = .GroupFeeds
            Dim n As Integer
            Dim P As Single

            ' If there are no periods, every list stays empty and every level stays 0. An empty
            ' list exits here too.
            If IsNothing(GrpFD) OrElse GrpFD.Count = 0 Then
                Exit Sub
            End If

            ' The three per-feed lists take their length from the first period's feed count.
            ' Position n is then summed across all periods and read against ProFeedID and FLFeedID
            ' at the same index.
            For n = 0 To GrpFD.First.DMFedPerHdPerDay.Count - 1
                DMFedPerGrp.Add(0)
                AsFedPerGrp.Add(0)
                CostPerGrp.Add(0)
            Next

            TotalDMFedPerGrp = 0
            TotalAsFedPerGrp = 0
            TotalCostPerGrp = 0

            TotalCPPerGrp = 0
            TotalEEPerGrp = 0
            TotalNEmPerGrp = 0
            TotalNEgPerGrp = 0
            TotalCaPerGrp = 0
            TotalPPerGrp = 0
            TotalCoProductPerGrp = 0

            ' Within this constructor the local P hides the class's P property. Per.P is the
            ' period's own value.
            For Each Per As clsPeriodFeeds In GrpFD
                For n = 0 To Per.DMFedPerHdPerDay.Count - 1
                    DMFedPerGrp(n) += Per.DMFedPerGrpPerPeriod(n)
                    AsFedPerGrp(n) += Per.AsFedPerGrpPerPeriod(n)
                    CostPerGrp(n) += Per.CostPerGrpPerPeriod(n)

                    TotalDMFedPerGrp += Per.DMFedPerGrpPerPeriod(n)
                    TotalAsFedPerGrp += Per.AsFedPerGrpPerPeriod(n)
                    TotalCostPerGrp += Per.CostPerGrpPerPeriod(n)
                Next

                P = Per.TotalDMFedPerGrpPerPeriod

                ' CP, EE, Ca, P and CoProduct are percentages of dry matter, so /100 * P turns
                ' each into an amount. NEm and NEg are multiplied directly and later divided back
                ' without the 100 factor.
                TotalCPPerGrp += Per.CP / 100 * P
                TotalEEPerGrp += Per.EE / 100 * P
                TotalNEmPerGrp += Per.NEm * P
                TotalNEgPerGrp += Per.NEg * P
                TotalCaPerGrp += Per.Ca / 100 * P
                TotalPPerGrp += Per.P / 100 * P
                TotalCoProductPerGrp += Per.CoProduct / 100 * P
            Next

            ' DM comes out as dry matter as a percent of as-fed, for example 850 DM over 1000
            ' as-fed gives 85.
            _DM = TotalDMFedPerGrp / TotalAsFedPerGrp * 100
            ' This is a dry-matter-weighted mean. For example, period A has 100 DM at CP 12 and
            ' period B has 300 DM at CP 16. TotalCP is 12 + 48 = 60, and CP = 60 / 400 * 100 = 15.
            ' With a zero total, Single division gives NaN or infinity rather than an exception.
            _CP = TotalCPPerGrp / TotalDMFedPerGrp * 100
            _EE = TotalEEPerGrp / TotalDMFedPerGrp * 100
            _NEm = TotalNEmPerGrp / TotalDMFedPerGrp
            _NEg = TotalNEgPerGrp / TotalDMFedPerGrp
            _Ca = TotalCaPerGrp / TotalDMFedPerGrp * 100
            _P = TotalPPerGrp / TotalDMFedPerGrp * 100
            _CoProduct = TotalCoProductPerGrp / TotalDMFedPerGrp * 100
        End With

    End Sub

#End Region

#Region "Properties"

    Private _GroupID As Long
    Public Property GroupID As Long
        Get
            Return _GroupID
        End Get
        Set(value As Long)
            _GroupID = value
        End Set
    End Property

    Private _GroupName As String
    Public Property GroupName As String
        Get
            Return _GroupName
        End Get
        Set(value As String)
            _GroupName = value
        End Set
    End Property

    Private _GroupArrivalDate As Date
    Public Property GroupArrivalDate As Date
        Get
            Return _GroupArrivalDate
        End Get
        Set(value As Date)
            _GroupArrivalDate = value
        End Set
    End Property

    ''' <summary>
    ''' LastPeriodEndDate, the animal counts and the purchase weight and shrink are not filled by
    ''' the constructor. They hold defaults until a caller sets them.
    ''' </summary>
    Private _LastPeriodEndDate As Date
    Public Property LastPeriodEndDate As Date
        Get
            Return _LastPeriodEndDate
        End Get
        Set(value As Date)
            _LastPeriodEndDate = value
        End Set
    End Property

    Private _NumAnimalsPurchased As Long
    Public Property NumAnimalsPurchased As Long
        Get
            Return _NumAnimalsPurchased
        End Get
        Set(value As Long)
            _NumAnimalsPurchased = value
        End Set
    End Property

    Private _NumAnimalsSold As Long
    Public Property NumAnimalsSold As Long
        Get
            Return _NumAnimalsSold
        End Get
        Set(value As Long)
            _NumAnimalsSold = value
        End Set
    End Property

    Private _PurchaseInWeight As Single
    Public Property PurchaseInWeight As Single
        Get
            Return _PurchaseInWeight
        End Get
        Set(value As Single)
            _PurchaseInWeight = value
        End Set
    End Property

    Private _PurchaseInShrink As Single
    Public Property PurchaseInShrink As Single
        Get
            Return _PurchaseInShrink
        End Get
        Set(value As Single)
            _PurchaseInShrink = value
        End Set
    End Property

    Private _DM As Single
    Public ReadOnly Property DM As Single
        Get
            Return _DM
        End Get
    End Property

    Private _NEm As Single
    Public ReadOnly Property NEm As Single
        Get
            Return _NEm
        End Get
    End Property

    Private _NEg As Single
    Public ReadOnly Property NEg As Single
        Get
            Return _NEg
        End Get
    End Property

    Private _CP As Single
    Public ReadOnly Property CP As Single
        Get
            Return _CP
        End Get
    End Property

    Private _EE As Single
    Public ReadOnly Property EE As Single
        Get
            Return _EE
        End Get
    End Property

    Private _Ca As Single
    Public ReadOnly Property Ca As Single
        Get
            Return _Ca
        End Get
    End Property

    Private _P As Single
    Public ReadOnly Property P As Single
        Get
            Return _P
        End Get
    End Property

    Private _CoProduct As Single
    Public ReadOnly Property CoProduct As Single
        Get
            Return _CoProduct
        End Get
    End Property

    ''' <summary>
    ''' Both lists are replaced by the group's lists in the constructor. Their order must match
    ''' CostPerGrp.
    ''' </summary>
    Public ProFeedID As New List(Of String)
    Public FLFeedID As New List(Of Long)

    Public ReadOnly Property MaxCostProFeedID As String
        Get

            Try

                Dim MaxCost As Single = CostPerGrp.Max
                ' FindIndex returns the first position holding the maximum, so on a tie the
                ' earliest feed wins. An empty CostPerGrp makes Max throw. An index beyond
                ' ProFeedID also throws, and both land in the Catch, which returns "".
                Dim Pos = CostPerGrp.FindIndex(Function(x) x = MaxCost)
                Dim TmpProFeedID As String = ""
                TmpProFeedID = ProFeedID(Pos)
                Return TmpProFeedID

            Catch ex As Exception

                Return ""

            End Try

        End Get
    End Property

    Public ReadOnly Property MaxCostFLFeedID As Long
        Get

            Try

                Dim MaxCost As Single = CostPerGrp.Max
                Dim Pos = CostPerGrp.FindIndex(Function(x) x = MaxCost)
                Dim TmpFLFeedID As Long = -1
                ' This works the same way as MaxCostProFeedID, with -1 as the failure value.
                TmpFLFeedID = FLFeedID(Pos)
                Return TmpFLFeedID

            Catch ex As Exception

                Return -1

            End Try

        End Get
    End Property

    ''' <summary>
    ''' These per-feed sums are indexed by feed position and stay empty when the group has no
    ''' periods.
    ''' </summary>
    Public DMFedPerGrp As New List(Of Single)
    Public AsFedPerGrp As New List(Of Single)
    Public CostPerGrp As New List(Of Single)

    ''' <summary>
    ''' These are filled by the constructor. TotalDMFedPerGrp is the divisor for every nutrient
    ''' level except DM itself.
    ''' </summary>
    Public TotalDMFedPerGrp As Single
    Public TotalAsFedPerGrp As Single
    Public TotalCostPerGrp As Single

    ''' <summary>
    ''' These hold nutrient amounts weighted by dry matter, not percentages. Divide by
    ''' TotalDMFedPerGrp to get levels.
    ''' </summary>
    Public TotalCPPerGrp As Single
    Public TotalEEPerGrp As Single
    Public TotalNEmPerGrp As Single
    Public TotalNEgPerGrp As Single
    Public TotalCaPerGrp As Single
    Public TotalPPerGrp As Single
    Public TotalCoProductPerGrp As Single

#End Region

End Class
