''' <summary>
''' Models a composite whose contents are other feeds or other composites, each held with its
''' percentage of the composite's DM and AF totals. It derives the composite's own price and
''' nutrient values as share-weighted sums over those contents. Three parallel lists keep the
''' contents and their DM and AF percentages aligned by index; SetFeeds_DM fills them, and
''' ComputeWeightedAverages turns them into the cached values that most read-only properties return.
''' Many methods recurse through nested composites to search, rename, edit, flatten or collect
''' passwords. SetFeeds_DM, Edit_FeedID's callers aside, Edit_Feed_Value, the constructors and the
''' DM and WorkingPrice getters recompute the cache; ReplaceFeed and Replace_Feed do not.
''' </summary>
<Serializable()> Public Class clsComposite

#Region "Declarations and Properties"

    ''' <summary>
    ''' _Name, _Source and _SourceID together form ID, so changing any one of them changes the key
    ''' that parents and ID lookups match against.
    ''' </summary>
    Private _Source As String
    Private _SourceID As String
    Private _Name As String
    ''' <summary>
    ''' Holds the ID of the composite that contains this one. SetFeeds_DM stamps it on each copied
    ''' child, Edit_FeedID rewrites it on direct children, and the constructor starts it empty.
    ''' </summary>
    Private _CompositeID As String

    ''' <summary>
    ''' _Feeds, _DMper and _AFper are parallel lists: entry i of each describes the same
    ''' constituent, which is either a clsFeed or a nested clsComposite, together with its DM and AF
    ''' percentages. Any code that reorders or replaces entries must keep the three aligned, which
    ''' is why ReplaceFeed swaps an entry in place instead of appending.
    ''' </summary>
    Private _Feeds As ArrayList
    Private _DMper As ArrayList
    Private _AFper As ArrayList

    Private _FeedDataSource As String
    ''' <summary>
    ''' Stored per composite and gathered, together with the passwords of every constituent, by
    ''' CompPasswords; an empty string means none.
    ''' </summary>
    Private _Password As String
    ''' <summary>
    ''' The copy constructor stores and copies _Locked and _Unlockable, but no method in this class
    ''' consults them.
    ''' </summary>
    Private _Locked As Boolean
    Private _Unlockable As Boolean

    ''' <summary>
    ''' WorkingPrice returns this value only while _IndependentWorkingPrice is True; otherwise the
    ''' getter returns the derived _BasePrice, and this value is kept but not used.
    ''' </summary>
    Private _WorkingPrice As Single
    Private _IndependentWorkingPrice As Boolean

    Private Const BasePrice_MIN As Integer = 0
    Private Const BasePrice_MAX As Integer = 100000000

    ''' <summary>
    ''' These are the composite's own minimum, maximum and default amounts and option bounds, one
    ''' set per name prefix. This class only stores them and copies them in the copy constructor;
    ''' none of its calculations use them.
    ''' </summary>
    Private _MinCompAmt As Single
    Private _MaxCompAmt As Single
    Private _LDC_DefaultAmt As Single
    Private _LBC_DefaultAmt As Single
    Private _DC_DefaultAmt As Single
    Private _RH_DefaultAmt As Single
    Private _GF_DefaultAmt As Single
    Private _DP_DefaultAmt As Single
    Private _LDC_Opt_Min As Single
    Private _LDC_Opt_Max As Single
    Private _LBC_Opt_Min As Single
    Private _LBC_Opt_Max As Single
    Private _DC_Opt_Min As Single
    Private _DC_Opt_Max As Single
    Private _RH_Opt_Min As Single
    Private _RH_Opt_Max As Single
    Private _GF_Opt_Min As Single
    Private _GF_Opt_Max As Single
    Private _DP_Opt_Min As Single
    Private _DP_Opt_Max As Single

    Public Property Source() As String
        Get
            Return _Source
        End Get
        Set(ByVal Value As String)
            _Source = Value
        End Set
    End Property

    Public Property SourceID() As String
        Get
            Return _SourceID
        End Get
        Set(ByVal Value As String)
            _SourceID = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting Name directly changes ID without touching the children's CompositeID; Edit_FeedID
    ''' changes both together.
    ''' </summary>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(Value As String)
            _Name = Value
        End Set
    End Property

    Public Property CompositeID() As String
        Get
            Return _CompositeID
        End Get
        Set(ByVal Value As String)
            _CompositeID = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the live list, not a copy. Adding or removing entries through it leaves _DMper and
    ''' _AFper unchanged, so the three lists would no longer line up.
    ''' </summary>
    Public ReadOnly Property Feeds() As ArrayList
        Get

            Return _Feeds

        End Get
    End Property
    ''' <summary>
    ''' This default indexer makes Me(x) return the raw element typed as Object. Callers such as
    ''' ComputeWeightedAverages therefore read its members by late binding, and every member read
    ''' that way must exist on whichever type is stored.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal x As Integer) As Object
        Get

            Return _Feeds(x)

        End Get
    End Property
    ''' <summary>
    ''' Searches only the direct children and returns the first one whose ID matches. Nested
    ''' composites are not searched, and the result is Nothing when no ID matches or the list is
    ''' empty.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal FeedID As String) As Object
        Get
            If _Feeds.Count > 0 Then
                For x As Integer = 0 To _Feeds.Count - 1
                    If TypeOf _Feeds(x) Is clsFeed Then
                        If DirectCast(_Feeds(x), clsFeed).ID = FeedID Then Return _Feeds(x)
                    ElseIf TypeOf _Feeds(x) Is clsComposite Then
                        If DirectCast(_Feeds(x), clsComposite).ID = FeedID Then Return _Feeds(x)
                    End If
                Next
            End If

            Return Nothing

        End Get
    End Property

    ''' <summary>
    ''' Reads the percentage list directly by index and converts the stored Object to Single. An
    ''' index outside the list raises ArrayList's out-of-range exception.
    ''' </summary>
    Public ReadOnly Property DMper(ByVal x As Integer) As Single
        Get
            Return _DMper(x)
        End Get
    End Property
    ''' <summary>
    ''' Finds the first direct child with this ID and returns the DM percentage at the same index.
    ''' When the ID is not found, the getter ends without a Return and VB yields 0, the same result
    ''' as for an empty list.
    ''' </summary>
    Public ReadOnly Property DMper(FeedID As String) As Single
        Get
            If Feeds.Count > 0 Then
                For f As Integer = 0 To Feeds.Count - 1
                    If TypeOf (_Feeds(f)) Is clsFeed Then
                        If DirectCast(_Feeds(f), clsFeed).ID = FeedID Then
                            Return _DMper(f)
                        End If
                    ElseIf TypeOf _Feeds(f) Is clsComposite Then
                        If DirectCast(_Feeds(f), clsComposite).ID = FeedID Then
                            Return _DMper(f)
                        End If
                    End If
                Next
            Else
                Return 0.0!
            End If
        End Get
    End Property
    ''' <summary>
    ''' AF percentages come only from SetFeeds_DM or the copy constructor; there is no setter, so
    ''' they change only when the contents are reset.
    ''' </summary>
    Public ReadOnly Property AFper(ByVal x As Integer) As Single
        Get
            Return _AFper(x)
        End Get
    End Property
    ''' <summary>
    ''' Uses the same lookup as the DM overload. An empty list or an unknown ID falls through to
    ''' VB's default return value of 0.
    ''' </summary>
    Public ReadOnly Property AFper(FeedID As String) As Single
        Get
            If Feeds.Count > 0 Then
                For f As Integer = 0 To Feeds.Count - 1
                    If TypeOf _Feeds(f) Is clsFeed Then
                        If DirectCast(_Feeds(f), clsFeed).ID = FeedID Then
                            Return _AFper(f)
                        End If
                    ElseIf TypeOf _Feeds(f) Is clsComposite Then
                        If DirectCast(_Feeds(f), clsComposite).ID = FeedID Then
                            Return _AFper(f)
                        End If
                    End If
                Next
            End If
        End Get
    End Property

    Public Property FeedDataSource() As String
        Get
            Return _FeedDataSource
        End Get
        Set(ByVal Value As String)
            _FeedDataSource = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal Value As String)
            _Password = Value
        End Set
    End Property

    ''' <summary>
    ''' When the price is not independent, each read derives it afresh. ComputeWeightedAverages
    ''' reads each child composite's own WorkingPrice, so reading this on a deep tree recomputes
    ''' every non-independent level below it.
    ''' </summary>
    Public Property WorkingPrice() As Single
        Get
            If Not _IndependentWorkingPrice Then
                ComputeWeightedAverages()

                Return _BasePrice

            Else
                Return _WorkingPrice

            End If

        End Get
        Set(ByVal Value As Single)
            ' Setting stores the value even while independence is off; the value has no effect
            ' until IndependentWorkingPrice is set to True.
            _WorkingPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses the source of WorkingPrice: True returns the stored value, False returns the derived
    ''' base price.
    ''' </summary>
    Public Property IndependentWorkingPrice() As Boolean
        Get
            Return _IndependentWorkingPrice
        End Get
        Set(ByVal Value As Boolean)
            _IndependentWorkingPrice = Value
        End Set
    End Property

    Public Property MinCompAmt() As Single
        Get
            Return _MinCompAmt
        End Get
        Set(ByVal Value As Single)
            _MinCompAmt = Value
        End Set
    End Property
    Public Property MaxCompAmt() As Single
        Get
            Return _MaxCompAmt
        End Get
        Set(ByVal Value As Single)
            _MaxCompAmt = Value
        End Set
    End Property
    Public Property LDC_DefaultAmt() As Single
        Get
            Return _LDC_DefaultAmt
        End Get
        Set(ByVal Value As Single)
            _LDC_DefaultAmt = Value
        End Set
    End Property
    Public Property LBC_DefaultAmt() As Single
        Get
            Return _LBC_DefaultAmt
        End Get
        Set(ByVal Value As Single)
            _LBC_DefaultAmt = Value
        End Set
    End Property
    Public Property DC_DefaultAmt() As Single
        Get
            Return _DC_DefaultAmt
        End Get
        Set(ByVal Value As Single)
            _DC_DefaultAmt = Value
        End Set
    End Property
    Public Property RH_DefaultAmt() As Single
        Get
            Return _RH_DefaultAmt
        End Get
        Set(ByVal Value As Single)
            _RH_DefaultAmt = Value
        End Set
    End Property
    Public Property GF_DefaultAmt() As Single
        Get
            Return _GF_DefaultAmt
        End Get
        Set(ByVal Value As Single)
            _GF_DefaultAmt = Value
        End Set
    End Property
    Public Property DP_DefaultAmt() As Single
        Get
            Return _DP_DefaultAmt
        End Get
        Set(ByVal Value As Single)
            _DP_DefaultAmt = Value
        End Set
    End Property
    Public Property LDC_Opt_Min() As Single
        Get
            Return _LDC_Opt_Min
        End Get
        Set(ByVal Value As Single)
            _LDC_Opt_Min = Value
        End Set
    End Property
    Public Property LDC_Opt_Max() As Single
        Get
            Return _LDC_Opt_Max
        End Get
        Set(ByVal Value As Single)
            _LDC_Opt_Max = Value
        End Set
    End Property
    Public Property LBC_Opt_Min() As Single
        Get
            Return _LBC_Opt_Min
        End Get
        Set(ByVal Value As Single)
            _LBC_Opt_Min = Value
        End Set
    End Property
    Public Property LBC_Opt_Max() As Single
        Get
            Return _LBC_Opt_Max
        End Get
        Set(ByVal Value As Single)
            _LBC_Opt_Max = Value
        End Set
    End Property
    Public Property DC_Opt_Min() As Single
        Get
            Return _DC_Opt_Min
        End Get
        Set(ByVal Value As Single)
            _DC_Opt_Min = Value
        End Set
    End Property
    Public Property DC_Opt_Max() As Single
        Get
            Return _DC_Opt_Max
        End Get
        Set(ByVal Value As Single)
            _DC_Opt_Max = Value
        End Set
    End Property
    Public Property RH_Opt_Min() As Single
        Get
            Return _RH_Opt_Min
        End Get
        Set(ByVal Value As Single)
            _RH_Opt_Min = Value
        End Set
    End Property
    Public Property RH_Opt_Max() As Single
        Get
            Return _RH_Opt_Max
        End Get
        Set(ByVal Value As Single)
            _RH_Opt_Max = Value
        End Set
    End Property
    Public Property GF_Opt_Min() As Single
        Get
            Return _GF_Opt_Min
        End Get
        Set(ByVal Value As Single)
            _GF_Opt_Min = Value
        End Set
    End Property
    Public Property GF_Opt_Max() As Single
        Get
            Return _GF_Opt_Max
        End Get
        Set(ByVal Value As Single)
            _GF_Opt_Max = Value
        End Set
    End Property
    Public Property DP_Opt_Min() As Single
        Get
            Return _DP_Opt_Min
        End Get
        Set(ByVal Value As Single)
            _DP_Opt_Min = Value
        End Set
    End Property
    Public Property DP_Opt_Max() As Single
        Get
            Return _DP_Opt_Max
        End Get
        Set(ByVal Value As Single)
            _DP_Opt_Max = Value
        End Set
    End Property

    Public Property Locked() As Boolean
        Get
            Return _Locked
        End Get
        Set(ByVal Value As Boolean)
            _Locked = Value
        End Set
    End Property

    Public Property Unlockable() As Boolean
        Get
            Return _Unlockable
        End Get
        Set(ByVal Value As Boolean)
            _Unlockable = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the value cached by the last ComputeWeightedAverages without recomputing. Read
    ''' WorkingPrice or DM first if the constituents may have changed since then.
    ''' </summary>
    Public ReadOnly Property BasePrice() As Single
        Get
            Return _BasePrice
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other nutrient getters, DM recomputes before it returns. ComputeWeightedAverages
    ''' relies on this: reading a child's DM refreshes that child's cache before the child's other
    ''' values are read.
    ''' </summary>
    Public ReadOnly Property DM() As Single
        Get
            ComputeWeightedAverages()

            Return _DM

        End Get
    End Property
    ''' <summary>
    ''' This getter and the nutrient getters after it return values cached by
    ''' ComputeWeightedAverages. They go stale if the children change without a recompute.
    ''' </summary>
    Public ReadOnly Property Conc() As Single
        Get
            Return _Conc
        End Get
    End Property
    Public ReadOnly Property Forage() As Single
        Get
            Return _Forage
        End Get
    End Property
    Public ReadOnly Property CP() As Single
        Get
            Return _CP
        End Get
    End Property
    Public ReadOnly Property SP() As Single
        Get
            Return _SP
        End Get
    End Property
    Public ReadOnly Property NPN() As Single
        Get
            Return _NPN
        End Get
    End Property
    Public ReadOnly Property NH3_DM() As Single
        Get
            Return _NH3_DM
        End Get
    End Property
    Public ReadOnly Property ADIP() As Single
        Get
            Return _ADIP
        End Get
    End Property
    Public ReadOnly Property ADIP_DM() As Single
        Get
            Return _ADIP_DM
        End Get
    End Property
    Public ReadOnly Property NDIP() As Single
        Get
            Return _NDIP
        End Get
    End Property
    Public ReadOnly Property NDIP_DM() As Single
        Get
            Return _NDIP_DM
        End Get
    End Property
    Public ReadOnly Property NFC() As Single
        Get
            Return _NFC
        End Get
    End Property
    Public ReadOnly Property Acetic() As Single
        Get
            Return _Acetic
        End Get
    End Property
    Public ReadOnly Property Propionic() As Single
        Get
            Return _Propionic
        End Get
    End Property
    Public ReadOnly Property Butyric() As Single
        Get
            Return _Butyric
        End Get
    End Property
    Public ReadOnly Property Lactic() As Single
        Get
            Return _Lactic
        End Get
    End Property
    Public ReadOnly Property OtherOas() As Single
        Get
            Return _OtherOas
        End Get
    End Property
    Public ReadOnly Property Sugar() As Single
        Get
            Return _Sugar
        End Get
    End Property
    Public ReadOnly Property Starch() As Single
        Get
            Return _Starch
        End Get
    End Property
    Public ReadOnly Property SolFiber() As Single
        Get
            Return _SolFiber
        End Get
    End Property
    Public ReadOnly Property ADF() As Single
        Get
            Return _ADF
        End Get
    End Property
    Public ReadOnly Property NDF() As Single
        Get
            Return _NDF
        End Get
    End Property
    Public ReadOnly Property peNDF() As Single
        Get
            Return _peNDF
        End Get
    End Property
    Public ReadOnly Property Lignin() As Single
        Get
            Return _Lignin
        End Get
    End Property
    Public ReadOnly Property Lignin_DM() As Single
        Get
            Return _Lignin_DM
        End Get
    End Property
    Public ReadOnly Property Ash() As Single
        Get
            Return _Ash
        End Get
    End Property
    Public ReadOnly Property Met() As Single
        Get
            Return _Met
        End Get
    End Property
    Public ReadOnly Property Lys() As Single
        Get
            Return _Lys
        End Get
    End Property
    Public ReadOnly Property Arg() As Single
        Get
            Return _Arg
        End Get
    End Property
    Public ReadOnly Property Thr() As Single
        Get
            Return _Thr
        End Get
    End Property
    Public ReadOnly Property Leu() As Single
        Get
            Return _Leu
        End Get
    End Property
    Public ReadOnly Property Ile() As Single
        Get
            Return _Ile
        End Get
    End Property
    Public ReadOnly Property Val() As Single
        Get
            Return _Val
        End Get
    End Property
    Public ReadOnly Property His() As Single
        Get
            Return _His
        End Get
    End Property
    Public ReadOnly Property Phe() As Single
        Get
            Return _Phe
        End Get
    End Property
    Public ReadOnly Property Trp() As Single
        Get
            Return _Trp
        End Get
    End Property
    Public ReadOnly Property Leucine() As Single
        Get
            Return _Leucine
        End Get
    End Property
    Public ReadOnly Property Isoleucine() As Single
        Get
            Return _Isoleucine
        End Get
    End Property
    Public ReadOnly Property Valine() As Single
        Get
            Return _Valine
        End Get
    End Property
    Public ReadOnly Property EE() As Single
        Get
            Return _EE
        End Get
    End Property
    Public ReadOnly Property TFA_EE() As Single
        Get
            Return _TFA_EE
        End Get
    End Property
    Public ReadOnly Property TFA_DM() As Single
        Get
            Return _TFA_DM
        End Get
    End Property
    Public ReadOnly Property Glycerol() As Single
        Get
            Return _Glycerol
        End Get
    End Property
    Public ReadOnly Property Pigment() As Single
        Get
            Return _Pigment
        End Get
    End Property
    Public ReadOnly Property C12_0() As Single
        Get
            Return _C12_0
        End Get
    End Property
    Public ReadOnly Property C14_0() As Single
        Get
            Return _C14_0
        End Get
    End Property
    Public ReadOnly Property C16_0() As Single
        Get
            Return _C16_0
        End Get
    End Property
    Public ReadOnly Property C16_1() As Single
        Get
            Return _C16_1
        End Get
    End Property
    Public ReadOnly Property C18_0() As Single
        Get
            Return _C18_0
        End Get
    End Property
    Public ReadOnly Property C18_1_Trans() As Single
        Get
            Return _C18_1_Trans
        End Get
    End Property
    Public ReadOnly Property C18_1_Cis() As Single
        Get
            Return _C18_1_Cis
        End Get
    End Property
    Public ReadOnly Property C18_2() As Single
        Get
            Return _C18_2
        End Get
    End Property
    Public ReadOnly Property C18_3() As Single
        Get
            Return _C18_3
        End Get
    End Property
    Public ReadOnly Property OtherLipid() As Single
        Get
            Return _OtherLipid
        End Get
    End Property
    Public ReadOnly Property NEl_3X() As Single
        Get
            Return _NEl_3X
        End Get
    End Property
    Public ReadOnly Property Ca() As Single
        Get
            Return _Ca
        End Get
    End Property
    Public ReadOnly Property P() As Single
        Get
            Return _P
        End Get
    End Property
    Public ReadOnly Property Mg() As Single
        Get
            Return _Mg
        End Get
    End Property
    Public ReadOnly Property K() As Single
        Get
            Return _K
        End Get
    End Property
    Public ReadOnly Property S() As Single
        Get
            Return _S
        End Get
    End Property
    Public ReadOnly Property Na() As Single
        Get
            Return _Na
        End Get
    End Property
    Public ReadOnly Property Cl() As Single
        Get
            Return _Cl
        End Get
    End Property
    Public ReadOnly Property Fe() As Single
        Get
            Return _Fe
        End Get
    End Property
    Public ReadOnly Property Zn() As Single
        Get
            Return _Zn
        End Get
    End Property
    Public ReadOnly Property Cu() As Single
        Get
            Return _Cu
        End Get
    End Property
    Public ReadOnly Property Mn() As Single
        Get
            Return _Mn
        End Get
    End Property
    Public ReadOnly Property Se() As Single
        Get
            Return _Se
        End Get
    End Property
    Public ReadOnly Property Co() As Single
        Get
            Return _Co
        End Get
    End Property
    Public ReadOnly Property I() As Single
        Get
            Return _I
        End Get
    End Property
    Public ReadOnly Property VitA() As Single
        Get
            Return _VitA
        End Get
    End Property
    Public ReadOnly Property VitD() As Single
        Get
            Return _VitD
        End Get
    End Property
    Public ReadOnly Property VitE() As Single
        Get
            Return _VitE
        End Get
    End Property
    Public ReadOnly Property Ca_BioAvail() As Single
        Get
            Return _Ca_BioAvail
        End Get
    End Property
    Public ReadOnly Property P_BioAvail() As Single
        Get
            Return _P_BioAvail
        End Get
    End Property
    Public ReadOnly Property Mg_BioAvail() As Single
        Get
            Return _Mg_BioAvail
        End Get
    End Property
    Public ReadOnly Property K_BioAvail() As Single
        Get
            Return _K_BioAvail
        End Get
    End Property
    Public ReadOnly Property S_BioAvail() As Single
        Get
            Return _S_BioAvail
        End Get
    End Property
    Public ReadOnly Property Na_BioAvail() As Single
        Get
            Return _Na_BioAvail
        End Get
    End Property
    Public ReadOnly Property Cl_BioAvail() As Single
        Get
            Return _Cl_BioAvail
        End Get
    End Property
    Public ReadOnly Property Fe_BioAvail() As Single
        Get
            Return _Fe_BioAvail
        End Get
    End Property
    Public ReadOnly Property Zn_BioAvail() As Single
        Get
            Return _Zn_BioAvail
        End Get
    End Property
    Public ReadOnly Property Cu_BioAvail() As Single
        Get
            Return _Cu_BioAvail
        End Get
    End Property
    Public ReadOnly Property Mn_BioAvail() As Single
        Get
            Return _Mn_BioAvail
        End Get
    End Property
    Public ReadOnly Property Se_BioAvail() As Single
        Get
            Return _Se_BioAvail
        End Get
    End Property
    Public ReadOnly Property Co_BioAvail() As Single
        Get
            Return _Co_BioAvail
        End Get
    End Property
    Public ReadOnly Property I_BioAvail() As Single
        Get
            Return _I_BioAvail
        End Get
    End Property
    Public ReadOnly Property VitA_BioAvail() As Single
        Get
            Return _VitA_BioAvail
        End Get
    End Property
    Public ReadOnly Property VitD_BioAvail() As Single
        Get
            Return _VitD_BioAvail
        End Get
    End Property
    Public ReadOnly Property VitE_BioAvail() As Single
        Get
            Return _VitE_BioAvail
        End Get
    End Property
    Public ReadOnly Property Monensin() As Single
        Get
            Return _Monensin
        End Get
    End Property
    Public ReadOnly Property Lasalocid() As Single
        Get
            Return _Lasalocid
        End Get
    End Property
    Public ReadOnly Property Decoquinate() As Single
        Get
            Return _Decoquinate
        End Get
    End Property
    Public ReadOnly Property Yeast() As Single
        Get
            Return _Yeast
        End Get
    End Property
    Public ReadOnly Property Beta_Agonist() As Single
        Get
            Return _Beta_Agonist
        End Get
    End Property
    Public ReadOnly Property Virginiamycin() As Single
        Get
            Return _Virginiamycin
        End Get
    End Property
    Public ReadOnly Property Aureomycin() As Single
        Get
            Return _Aureomycin
        End Get
    End Property
    Public ReadOnly Property Chlortetracycline() As Single
        Get
            Return _Chlortetracycline
        End Get
    End Property
    Public ReadOnly Property Oxytetracycline() As Single
        Get
            Return _Oxytetracycline
        End Get
    End Property
    Public ReadOnly Property Salinomycin() As Single
        Get
            Return _Salinomycin
        End Get
    End Property
    Public ReadOnly Property Zinc_Bacitracin() As Single
        Get
            Return _Zinc_Bacitracin
        End Get
    End Property
    Public ReadOnly Property Niacin() As Single
        Get
            Return _Niacin
        End Get
    End Property
    Public ReadOnly Property Biotin() As Single
        Get
            Return _Biotin
        End Get
    End Property
    Public ReadOnly Property Choline() As Single
        Get
            Return _Choline
        End Get
    End Property
    Public ReadOnly Property Chromium() As Single
        Get
            Return _Chromium
        End Get
    End Property
    Public ReadOnly Property Org_Chromium() As Single
        Get
            Return _Org_Chromium
        End Get
    End Property
    Public ReadOnly Property Org_Zinc() As Single
        Get
            Return _Org_Zinc
        End Get
    End Property
    Public ReadOnly Property Org_Copper() As Single
        Get
            Return _Org_Copper
        End Get
    End Property
    Public ReadOnly Property Org_Manganese() As Single
        Get
            Return _Org_Manganese
        End Get
    End Property
    Public ReadOnly Property Org_Selenium() As Single
        Get
            Return _Org_Selenium
        End Get
    End Property
    Public ReadOnly Property Org_Cobalt() As Single
        Get
            Return _Org_Cobalt
        End Get
    End Property
    Public ReadOnly Property Enzymes() As Single
        Get
            Return _Enzymes
        End Get
    End Property
    Public ReadOnly Property Toxin_Binders() As Single
        Get
            Return _Toxin_Binders
        End Get
    End Property
    Public ReadOnly Property Flavor() As Single
        Get
            Return _Flavor
        End Get
    End Property
    Public ReadOnly Property Inputted_DCAD1() As Single
        Get
            Return _Inputted_DCAD1
        End Get
    End Property
    Public ReadOnly Property Inputted_DCAD2() As Single
        Get
            Return _Inputted_DCAD2
        End Get
    End Property

    ''' <summary>
    ''' Built as Name-Source-SourceID; for example, Name "Mix", Source "Lab" and SourceID "7" give
    ''' "Mix-Lab-7". Edit_FeedID builds the new ID the same way, so the two must change together.
    ''' </summary>
    Public ReadOnly Property ID() As String
        Get
            Return _Name & "-" & _Source & "-" & _SourceID
        End Get
    End Property

    ''' <summary>
    ''' Reports problems as text instead of throwing: an index past the end gives "Index Out Of
    ''' Bounds". A negative index is not checked, so ArrayList throws. An element of neither type,
    ''' or a missing list, falls through to the message about the list.
    ''' </summary>
    Public ReadOnly Property FeedID(ByVal x As Integer) As String
        Get
            If Not IsNothing(Feeds) Then
                If Not x > Feeds.Count - 1 Then
                    If TypeOf Feeds(x) Is clsFeed Then
                        Return DirectCast(Feeds(x), clsFeed).ID
                    ElseIf TypeOf Feeds(x) Is clsComposite Then
                        Return DirectCast(Feeds(x), clsComposite).ID
                    End If
                Else
                    Return "Index Out Of Bounds"
                End If
            End If
            Return "'Feeds' arraylist doesn't exist"
        End Get
    End Property
    ''' <summary>
    ''' Applies the same checks and returns the same messages as FeedID, but gives the element's
    ''' Name instead of its ID.
    ''' </summary>
    Public ReadOnly Property FeedName(ByVal x As Integer) As String
        Get
            If Not IsNothing(Feeds) Then
                If Not x > Feeds.Count - 1 Then
                    If TypeOf Feeds(x) Is clsFeed Then
                        Return DirectCast(Feeds(x), clsFeed).Name
                    ElseIf TypeOf Feeds(x) Is clsComposite Then
                        Return DirectCast(Feeds(x), clsComposite).Name
                    End If
                Else
                    Return "Index Out Of Bounds"
                End If
            End If
            Return "'Feeds' arraylist doesn't exist"
        End Get
    End Property

    ''' <summary>
    ''' Returns -1 rather than 0 when the list is Nothing, so an absent list can be told apart from
    ''' an empty one; every constructor creates the list.
    ''' </summary>
    Public ReadOnly Property NumFeeds() As Integer
        Get
            If Not IsNothing(_Feeds) Then Return _Feeds.Count Else Return -1
        End Get
    End Property

    ''' <summary>
    ''' Any element that is not a clsFeed counts as a composite. An empty list gives False, but
    ''' otherwise x is not range-checked.
    ''' </summary>
    Public ReadOnly Property IsComposite(ByVal x As Integer) As Boolean
        Get
            If Feeds.Count > 0 Then
                If TypeOf Feeds(x) Is clsFeed Then Return False Else Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Looks only at direct children. It returns False both for a matching clsFeed and for an ID
    ''' that is not found, so False does not prove that the ID exists.
    ''' </summary>
    Public ReadOnly Property IsComposite(FeedID As String) As Boolean
        Get
            If Feeds.Count > 0 Then
                For x As Integer = 0 To Feeds.Count - 1
                    If TypeOf _Feeds(x) Is clsFeed Then
                        If CType(_Feeds(x), clsFeed).ID = FeedID Then
                            Return False
                        End If
                    ElseIf TypeOf _Feeds(x) Is clsComposite Then
                        If CType(_Feeds(x), clsComposite).ID = FeedID Then
                            Return True
                        End If
                    End If
                Next
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' With CheckInsideComposites True, the nested call passes False, so the search reaches only
    ''' one level into child composites; FeedInUse searches every depth. A child composite whose own
    ''' ID matches also counts as a hit.
    ''' </summary>
    Public ReadOnly Property ContainsFeed(ByVal FeedID As String, Optional ByVal CheckInsideComposites As Boolean = False) As Boolean
        Get
            If _Feeds.Count > 0 Then
                For x As Integer = 0 To _Feeds.Count - 1
                    If TypeOf _Feeds(x) Is clsFeed Then
                        If DirectCast(_Feeds(x), clsFeed).ID = FeedID Then Return True
                    ElseIf TypeOf _Feeds(x) Is clsComposite Then
                        If DirectCast(_Feeds(x), clsComposite).ID = FeedID Then Return True
                        If CheckInsideComposites Then
                            If DirectCast(_Feeds(x), clsComposite).ContainsFeed(FeedID, False) Then Return True
                        End If
                    End If
                Next
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Inventory values are stored here and set through these properties, Edit_Feed_Value or
    ''' Set_WFO_Values. The copy constructor does not carry them over.
    ''' </summary>
    Public Property InventoryAmount() As Single
        Get
            Return _InventoryAmount
        End Get
        Set(ByVal Value As Single)
            _InventoryAmount = Value
        End Set
    End Property
    Public Property InventoryDays() As Integer
        Get
            Return _InventoryDays
        End Get
        Set(ByVal Value As Integer)
            _InventoryDays = Value
        End Set
    End Property
    Public Property ShrinkPercentage() As Single
        Get
            Return _ShrinkPercentage
        End Get
        Set(ByVal Value As Single)
            _ShrinkPercentage = Value
        End Set
    End Property
    Public Property MinPercentageUsed() As Single
        Get
            Return _MinPercentageUsed
        End Get
        Set(ByVal Value As Single)
            _MinPercentageUsed = Value
        End Set
    End Property

    ''' <summary>
    ''' These are set only through these properties. Edit_Feed_Value receives an editor and a date
    ''' but passes them only to matching clsFeed children.
    ''' </summary>
    Public Property LastUpdateDate() As Date
        Get
            Return _LastUpdateDate
        End Get
        Set(value As Date)
            _LastUpdateDate = value
        End Set
    End Property
    Public Property LastEditedBy() As String
        Get
            Return _LastEditedBy
        End Get
        Set(value As String)
            _LastEditedBy = value
        End Set
    End Property

    ''' <summary>
    ''' Purchased, OnFarm and Available are plain flags. Every constructor, including the copy
    ''' constructors, leaves them at False.
    ''' </summary>
    Public Property Purchased() As Boolean
        Get
            Return _Purchased
        End Get
        Set(ByVal Value As Boolean)
            _Purchased = Value
        End Set
    End Property

    Public Property OnFarm() As Boolean
        Get
            Return _OnFarm
        End Get
        Set(Value As Boolean)
            _OnFarm = Value
        End Set
    End Property

    Public Property Available() As Boolean
        Get
            Return _Available
        End Get
        Set(Value As Boolean)
            _Available = Value
        End Set
    End Property

    ''' <summary>
    ''' Backing fields for the inventory and status properties above. VB allows them to be declared
    ''' after the properties that use them.
    ''' </summary>
    Private _InventoryAmount As Single
    Private _InventoryDays As Integer
    Private _ShrinkPercentage As Single
    Private _MinPercentageUsed As Single
    Private _LastUpdateDate As Date
    Private _LastEditedBy As String
    Private _Purchased As Boolean
    Private _OnFarm As Boolean
    Private _Available As Boolean

#End Region

#Region "Contructors"

    ''' <summary>
    ''' Creates an empty composite: the three lists exist but hold nothing, the strings are empty,
    ''' Unlockable starts True and the price follows the derived base price. Cached values stay 0
    ''' until ComputeWeightedAverages runs. On an empty composite that run divides 0 by 0, which
    ''' sets DM and the ratio values to NaN.
    ''' </summary>
    Public Sub New(ByVal Source As String, ByVal SourceID As String, ByVal CompName As String)
        Me._Source = Source
        Me._SourceID = SourceID
        _Name = CompName
        _CompositeID = ""
        _Feeds = New ArrayList
        _DMper = New ArrayList
        _AFper = New ArrayList
        _FeedDataSource = ""
        _Password = ""
        _Unlockable = True

        _WorkingPrice = 0.0
        _IndependentWorkingPrice = False

    End Sub

    ''' <summary>
    ''' Builds a composite from feeds and matching DM amounts. SetFeeds_DM copies the inputs and
    ''' derives the percentages. If either argument is Nothing or the counts differ, the lists stay
    ''' empty and the composite behaves as an empty one.
    ''' </summary>
    Public Sub New(Source As String, SourceID As String, CompName As String, Fds As ArrayList, DMamts As List(Of Single))

        Me.New(Source, SourceID, CompName)

        Call SetFeeds_DM(Fds, DMamts)

        ' SetFeeds_DM already recomputes; this call keeps BasePrice current immediately before it
        ' is copied into _WorkingPrice.
        ComputeWeightedAverages()

        ' Seeds the stored price with the derived one, so switching IndependentWorkingPrice on
        ' later starts from the current composite price rather than 0.
        Me._WorkingPrice = Me.BasePrice

        Me._IndependentWorkingPrice = False

    End Sub

    ''' <summary>
    ''' Makes a copy under a new identity. Each child is rebuilt through its own copy constructor,
    ''' so the copy holds new child objects rather than ExistingComp's. The percentages are copied
    ''' as stored rather than derived again. Inventory values and the Purchased, OnFarm, Available
    ''' and last-edit fields are not copied and start at their defaults.
    ''' </summary>
    Public Sub New(ExistingComp As clsComposite, newSource As String, newSourceID As String, NewCompName As String)

        With ExistingComp

            Me._Source = newSource
            Me._SourceID = newSourceID
            Me._Name = NewCompName
            ' CompositeID is copied unchanged, so the copy names the same parent as the original
            ' even when its own ID differs.
            Me._CompositeID = .CompositeID

            _Feeds = New ArrayList
            _DMper = New ArrayList
            _AFper = New ArrayList
            ' Each child and both of its percentages are added in the same pass, so the new
            ' parallel lists line up with the copied children.
            If .Feeds.Count > 0 Then
                For f As Integer = 0 To .Feeds.Count - 1
                    If TypeOf .Feeds(f) Is clsFeed Then
                        _Feeds.Add(New clsFeed(DirectCast(.Feeds(f), clsFeed)))
                    Else
                        _Feeds.Add(New clsComposite(.Feeds(f)))
                    End If

                    _DMper.Add(.DMper(f))
                    _AFper.Add(.AFper(f))
                Next
            End If

            Me._FeedDataSource = .FeedDataSource
            Me._Password = .Password
            Me._Locked = .Locked
            Me._Unlockable = .Unlockable

            ' Reading .WorkingPrice recomputes ExistingComp when its price is derived, so the copy
            ' stores that fresh derived value.
            Me._WorkingPrice = .WorkingPrice
            Me._IndependentWorkingPrice = .IndependentWorkingPrice

            Me._MinCompAmt = .MinCompAmt
            Me._MaxCompAmt = .MaxCompAmt
            Me._LDC_DefaultAmt = .LDC_DefaultAmt
            Me._LBC_DefaultAmt = .LBC_DefaultAmt
            Me._DC_DefaultAmt = .DC_DefaultAmt
            Me._RH_DefaultAmt = .RH_DefaultAmt
            Me._GF_DefaultAmt = .GF_DefaultAmt
            Me._DP_DefaultAmt = .DP_DefaultAmt
            Me._LDC_Opt_Min = .LDC_Opt_Min
            Me._LDC_Opt_Max = .LDC_Opt_Max
            Me._LBC_Opt_Min = .LBC_Opt_Min
            Me._LBC_Opt_Max = .LBC_Opt_Max
            Me._DC_Opt_Min = .DC_Opt_Min
            Me._DC_Opt_Max = .DC_Opt_Max
            Me._RH_Opt_Min = .RH_Opt_Min
            Me._RH_Opt_Max = .RH_Opt_Max
            Me._GF_Opt_Min = .GF_Opt_Min
            Me._GF_Opt_Max = .GF_Opt_Max
            Me._DP_Opt_Min = .DP_Opt_Min
            Me._DP_Opt_Max = .DP_Opt_Max

        End With


        ' Fills the copy's cached values from its copied children.
        Call ComputeWeightedAverages()
    End Sub

    ''' <summary>
    ''' Makes an exact clone that keeps the original's name, source and source ID, so the clone has
    ''' the same ID.
    ''' </summary>
    Public Sub New(ExistingComp As clsComposite)
        Me.New(ExistingComp, ExistingComp.Source, ExistingComp.SourceID, ExistingComp.Name)
    End Sub

#End Region

#Region "Constituent Feeds Functions"

    ''' <summary>
    ''' Replaces the contents with copies of Fds, each stamped with this composite's ID as its
    ''' CompositeID, and turns the raw DM amounts into DM and AF percentages. Example: amounts 6 and
    ''' 4 with child DM values 50 and 80 give Total_DM 10 and AF amounts 6/0.5=12 and 4/0.8=5, so
    ''' Total_AF is 17. The DM shares are then 60 and 40, and the AF shares about 70.59 and 29.41.
    ''' </summary>
    Public Sub SetFeeds_DM(ByVal Fds As ArrayList, ByVal DMamts As List(Of Single))

        Dim Total_DM As Single = 0
        Dim Total_AF As Single = 0
        ' Both checks run before anything is cleared, so unusable input leaves the existing
        ' contents untouched.
        If IsNothing(Fds) Or IsNothing(DMamts) Then Exit Sub
        If Not Fds.Count = DMamts.Count Then Exit Sub

        'clear feed arraylists
        _Feeds.Clear()
        _DMper.Clear()
        _AFper.Clear()

        If Fds.Count > 0 Then
            Dim obj As clsFeed
            Dim comp As clsComposite
            For f As Integer = 0 To Fds.Count - 1
                If TypeOf Fds(f) Is clsFeed Then
                    ' Stores a new object built from the input rather than the input itself, so
                    ' setting CompositeID does not touch the caller's object.
                    obj = New clsFeed(DirectCast(Fds(f), clsFeed))
                    obj.CompositeID = Me.ID
                    _Feeds.Add(obj)
                    Total_DM += DMamts(f)
                    ' A child with DM 0 makes this division infinite. Total_AF then becomes
                    ' infinite, and every AF share below works out to 0.
                    Total_AF += DMamts(f) / (obj.DM / 100)
                ElseIf TypeOf Fds(f) Is clsComposite Then
                    ' The copy constructor recomputes the copied composite, so comp.DM is current
                    ' on the next lines.
                    comp = New clsComposite(DirectCast(Fds(f), clsComposite))
                    comp.CompositeID = Me.ID
                    _Feeds.Add(comp)
                    Total_DM += DMamts(f)
                    Total_AF += DMamts(f) / (comp.DM / 100)
                End If
            Next

            ' A second pass is needed because each percentage depends on both totals, which are
            ' known only after the first loop.
            For x As Integer = 0 To DMamts.Count - 1
                Dim PerDM As Single
                Dim PerAF As Single
                If TypeOf _Feeds(x) Is clsFeed Then
                    obj = _Feeds(x)
                    ' If every amount is 0, each DM share is set to 0 instead of dividing by zero.
                    If Total_DM > 0 Then PerDM = DMamts(x) / Total_DM * 100 Else PerDM = 0
                    ' A child with DM 0 gets an AF share of 0 instead of an infinite value.
                    If obj.DM > 0 And Total_AF > 0 Then PerAF = (DMamts(x) / (obj.DM / 100)) / Total_AF * 100 Else PerAF = 0
                    _DMper.Add(PerDM)
                    _AFper.Add(PerAF)
                ElseIf TypeOf _Feeds(x) Is clsComposite Then
                    comp = _Feeds(x)
                    If Total_DM > 0 Then PerDM = DMamts(x) / Total_DM * 100 Else PerDM = 0
                    If comp.DM > 0 And Total_AF > 0 Then PerAF = (DMamts(x) / (comp.DM / 100)) / Total_AF * 100 Else PerAF = 0
                    _DMper.Add(PerDM)
                    _AFper.Add(PerAF)
                End If
            Next
        End If

        ' Refreshes the cached values so they match the new contents.
        ComputeWeightedAverages()

    End Sub
    ''' <summary>
    ''' Returns copies of the direct children with CompositeID cleared, and their DM amounts scaled
    ''' to the composite's own share. For example, with Comp_DMper 20 and a child at 60 percent,
    ''' that child gets 12. Fds and perDMs must already exist and are emptied first; nested
    ''' composites come back whole, not flattened.
    ''' </summary>
    Public Sub Decompose(ByVal Comp_DMper As Single, ByRef Fds As ArrayList, ByRef perDMs As List(Of Single))
        Fds.Clear()
        perDMs.Clear()
        For f As Integer = 0 To Feeds.Count - 1
            If TypeOf (Me.Feeds(f)) Is clsFeed Then
                Dim obj As New clsFeed(DirectCast(Me.Feeds(f), clsFeed))
                obj.CompositeID = ""
                Fds.Add(New clsFeed(obj))
                perDMs.Add(Comp_DMper * (Me.DMper(f) / 100))
            ElseIf TypeOf (Me.Feeds(f)) Is clsComposite Then
                Dim obj As New clsComposite(DirectCast(Me.Feeds(f), clsComposite))
                obj.CompositeID = ""
                Fds.Add(New clsComposite(obj))
                perDMs.Add(Comp_DMper * (Me.DMper(f) / 100))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Flattens every level into clsFeed copies with CompositeID cleared. The percentages are
    ''' shares of this composite and are not scaled by Comp_DMper: a direct feed keeps its own
    ''' DMper. A feed held at 25 percent inside a child composite at 40 percent gets 40*25/100=10,
    ''' and a feed reached by two paths appears twice.
    ''' </summary>
    Public Sub DecomposeToSingletons(ByVal Comp_DMper As Single, ByRef Fds As ArrayList, ByRef perDMs As List(Of Single))
        Fds.Clear()
        perDMs.Clear()
        For f As Integer = 0 To Feeds.Count - 1
            If TypeOf (Me.Feeds(f)) Is clsFeed Then
                Dim obj As New clsFeed(DirectCast(Me.Feeds(f), clsFeed))
                obj.CompositeID = ""
                Fds.Add(New clsFeed(obj))
                perDMs.Add(Me.DMper(f))
            ElseIf TypeOf (Me.Feeds(f)) Is clsComposite Then
                Dim obj As New clsComposite(DirectCast(Me.Feeds(f), clsComposite))
                obj.CompositeID = ""
                Dim CompDMper As Single = Comp_DMper * (Me.DMper(f) / 100)
                Dim tmpFeeds As New ArrayList
                Dim tmpPerDMs As New List(Of Single)
                ' The recursive call returns only clsFeed copies with shares of the child
                ' composite, which the loop below rescales to shares of this composite.
                obj.DecomposeToSingletons(CompDMper, tmpFeeds, tmpPerDMs)
                If tmpFeeds.Count > 0 Then
                    For x As Integer = 0 To tmpFeeds.Count - 1
                        Fds.Add(New clsFeed(DirectCast(tmpFeeds(x), clsFeed)))
                        perDMs.Add(Me.DMper(f) * (tmpPerDMs(x) / 100))
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Flattens depth-first into the clsFeed objects held in the tree itself, not copies, so
    ''' changes made to the returned feeds change this composite's children. Duplicates stay in the
    ''' list.
    ''' </summary>
    Public Function Get_Singleton_Feeds() As List(Of clsFeed)
        ' This local list hides the Feeds property for the rest of the function.
        Dim Feeds As New List(Of clsFeed)
        If _Feeds.Count > 0 Then
            Dim compFeeds As List(Of clsFeed)
            For f As Integer = 0 To _Feeds.Count - 1
                If TypeOf _Feeds(f) Is clsFeed Then
                    Feeds.Add(_Feeds(f))
                Else
                    compFeeds = DirectCast(_Feeds(f), clsComposite).Get_Singleton_Feeds
                    If compFeeds.Count > 0 Then
                        For y As Integer = 0 To compFeeds.Count - 1
                            Feeds.Add(compFeeds(y))
                        Next
                    End If
                End If
            Next
        End If

        Return Feeds
    End Function

    ''' <summary>
    ''' Checks every direct clsFeed first and only then searches child composites in list order, so
    ''' a match at this level wins over one nested earlier in the list. Returns the stored object,
    ''' not a copy, or Nothing when the ID is absent.
    ''' </summary>
    Public Function Get_Singleton_Feed(ByVal FeedID As String) As clsFeed

        Dim CompFeeds As New List(Of Integer)
        If Me.Feeds.Count > 0 Then
            For f As Integer = 0 To Me.Feeds.Count - 1
                If TypeOf Me.Feeds(f) Is clsFeed Then
                    If DirectCast(Me.Feeds(f), clsFeed).ID = FeedID Then
                        Return Feeds(f)
                    End If
                Else
                    CompFeeds.Add(f)
                End If
            Next
        End If

        ' CompFeeds was created above and is never Nothing, so this block always runs; it loops
        ' zero times when there are no child composites.
        If IsNothing(CompFeeds) = False Then
            Dim idx As Integer
            Dim aFd As clsFeed
            For f As Integer = 0 To CompFeeds.Count - 1
                idx = CompFeeds(f)
                aFd = CType(Me.Feeds(idx), clsComposite).Get_Singleton_Feed(FeedID)
                If IsNothing(aFd) = False Then Return aFd
            Next
        End If

        Return Nothing

    End Function
    ''' <summary>
    ''' Works like Get_Singleton_Feed but also matches composites by ID, so it can return either
    ''' type. A matching child composite is returned without searching inside it.
    ''' </summary>
    Public Function Get_Feed(ByVal FeedID As String) As Object

        Dim CompFeeds As New List(Of Integer)
        If Me.Feeds.Count > 0 Then
            For f As Integer = 0 To Me.Feeds.Count - 1
                If TypeOf Me.Feeds(f) Is clsFeed Then
                    If DirectCast(Me.Feeds(f), clsFeed).ID = FeedID Then
                        Return Feeds(f)
                    End If
                Else
                    If DirectCast(Me.Feeds(f), clsComposite).ID = FeedID Then
                        Return Feeds(f)
                    Else
                        CompFeeds.Add(f)
                    End If
                End If
            Next
        End If

        If IsNothing(CompFeeds) = False Then
            Dim idx As Integer
            Dim InsideComb As Object
            For f As Integer = 0 To CompFeeds.Count - 1
                idx = CompFeeds(f)
                InsideComb = CType(Me.Feeds(idx), clsComposite).Get_Feed(FeedID)
                If IsNothing(InsideComb) = False Then Return InsideComb
            Next
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Spreads DMFed over every clsFeed at every depth and sums the amounts per feed ID. Example:
    ''' DMFed 10 with feed A at 60 percent and a composite at 40 percent that holds A and B at 50
    ''' each gives A 6+2=8 and B 2.
    ''' </summary>
    Public Function Get_Singleton_DM_Amounts(ByVal DMFed As Single) As Dictionary(Of String, Single)

        Dim singleDM As New Dictionary(Of String, Single)
        If _Feeds.Count > 0 Then
            Dim fd As clsFeed
            Dim fdid As String
            Dim comp As clsComposite
            Dim per As Single

            For f As Integer = 0 To _Feeds.Count - 1
                If TypeOf _Feeds(f) Is clsFeed Then
                    fd = _Feeds(f)
                    fdid = fd.ID
                    per = Me.DMper(f) / 100
                    Dim amt As Single = per * DMFed
                    If singleDM.ContainsKey(fdid) = False Then
                        singleDM.Add(fdid, amt)
                    Else
                        singleDM(fdid) += amt
                    End If
                Else
                    comp = _Feeds(f)
                    fdid = comp.ID
                    per = Me.DMper(f) / 100
                    Dim amt As Single = per * DMFed
                    ' The child composite's share of DMFed becomes the amount passed down, so
                    ' nested percentages compound.
                    Dim compDM As Dictionary(Of String, Single) = comp.Get_Singleton_DM_Amounts(amt)
                    For Each cf As KeyValuePair(Of String, Single) In compDM
                        If singleDM.ContainsKey(cf.Key) = False Then
                            singleDM.Add(cf.Key, cf.Value)
                        Else
                            singleDM(cf.Key) += cf.Value
                        End If
                    Next
                End If
            Next
        End If

        Return singleDM
    End Function

    ''' <summary>
    ''' Returns the index of the first element whose ID equals Fd's, or -999 when none matches or
    ''' the list is empty. Every element is cast to clsFeed, so a composite in Fds raises an invalid
    ''' cast exception.
    ''' </summary>
    Public Function FeedInList(ByVal Fds As ArrayList, ByVal Fd As clsFeed) As Integer

        FeedInList = -999

        If Fds.Count > 0 Then
            For w As Integer = 0 To Fds.Count - 1
                If DirectCast(Fds(w), clsFeed).ID = Fd.ID Then
                    FeedInList = w
                    Exit For
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Returns a new list holding the same child objects. Reordering the new list leaves the
    ''' composite unchanged, but edits to its elements reach the composite.
    ''' </summary>
    Public Function GetFeeds() As ArrayList
        GetFeeds = New ArrayList
        If Me.Feeds.Count > 0 Then
            For x As Integer = 0 To Feeds.Count - 1
                GetFeeds.Add(Me(x))
            Next
        End If
    End Function
    ''' <summary>
    ''' Converts a DM amount for the whole composite into the matching AF amount by dividing each
    ''' child's DM portion by that child's DM fraction. With shares 60 and 40, child DM values 50
    ''' and 80 and DMFed 10, the result is 6/0.5 + 4/0.8 = 17. A child with DM 0 makes the result
    ''' infinite.
    ''' </summary>
    Public Function Get_AF_Amt(ByVal DMFed As Single) As Single

        Get_AF_Amt = 0

        For x As Integer = 0 To _Feeds.Count - 1

            ' Me(x).DM is late-bound and, for a child composite, recomputes that child.
            Get_AF_Amt += (Me.DMper(x) / 100) * DMFed / (Me(x).DM / 100)

        Next

    End Function
    ''' <summary>
    ''' Reverses Get_AF_Amt using the AF shares: AsFed 17 with shares 70.59 and 29.41 gives 12*0.5 +
    ''' 5*0.8 = 10.
    ''' </summary>
    Public Function Get_DM_Amt(ByVal AsFed As Single) As Single

        Get_DM_Amt = 0

        For x As Integer = 0 To _Feeds.Count - 1

            Get_DM_Amt += (Me.AFper(x) / 100) * AsFed * (Me(x).DM / 100)

        Next

    End Function

    ''' <summary>
    ''' Renames the composite whose ID equals curFeedID, either this one or one below it. When this
    ''' composite matches, its identity fields change and each direct child's CompositeID is set to
    ''' the new ID, and deeper levels are not searched. Otherwise the request is passed on to every
    ''' child.
    ''' </summary>
    Public Sub Edit_FeedID(ByVal curFeedID As String, ByVal newName As String, ByVal newSource As String, newSourceID As String)
        ' Uses the same pattern as ID, so the children end up pointing at the renamed composite's
        ' new ID.
        Dim newFeedID As String = newName & "-" & newSource & "-" & newSourceID
        If Me.ID = curFeedID Then
            _Name = newName
            _Source = newSource
            _SourceID = newSourceID
            If _Feeds.Count > 0 Then
                For x As Integer = 0 To _Feeds.Count - 1
                    If TypeOf _Feeds(x) Is clsFeed Then
                        DirectCast(_Feeds(x), clsFeed).CompositeID = newFeedID
                    Else
                        DirectCast(_Feeds(x), clsComposite).CompositeID = newFeedID
                    End If
                Next
            End If
        Else
            Call Me.Edit_FeedID_For_Constituent_Feeds(curFeedID, newName, newSource, newSourceID)
        End If
    End Sub

    ''' <summary>
    ''' Passes the rename to every direct child. Each clsFeed checks curFeedID against its own ID,
    ''' and each composite child repeats the check and recursion itself.
    ''' </summary>
    Public Sub Edit_FeedID_For_Constituent_Feeds(ByVal curFeedID As String, ByVal newName As String, ByVal newSource As String, newSourceID As String)
        If _Feeds.Count > 0 Then
            For x As Integer = 0 To _Feeds.Count - 1
                If TypeOf _Feeds(x) Is clsFeed Then
                    DirectCast(_Feeds(x), clsFeed).Edit_FeedID(curFeedID, newName, newSource, newSourceID)
                Else
                    DirectCast(_Feeds(x), clsComposite).Edit_FeedID(curFeedID, newName, newSource, newSourceID)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Applies a named edit either to this composite or to the matching constituent. Only the six
    ''' names listed change this composite; any other name is ignored here. Value is converted
    ''' implicitly to the field's type, so a value that cannot be converted raises an error.
    ''' </summary>
    Public Sub Edit_Feed_Value(ByVal FeedID As String, ByVal Variable As String, ByVal Value As Object, Optional ByVal EditedBy As String = "", Optional ByVal LUD As Date = #1/1/1900#)
        If FeedID = Me.ID Then
            Select Case Variable
                ' This takes effect on WorkingPrice only while IndependentWorkingPrice is True.
                Case "WorkingPrice" : _WorkingPrice = Value
                Case "IndependentWorkingPrice" : _IndependentWorkingPrice = Value
                Case "Inventory Amount" : _InventoryAmount = Value
                Case "Inventory Days" : _InventoryDays = Value
                Case "Shrink Percentage" : _ShrinkPercentage = Value
                Case "Minimum Percentage Used" : _MinPercentageUsed = Value
            End Select
        Else
            ' Every child composite receives the call whatever its ID, so a match is found at any
            ' depth. Only clsFeed children whose ID equals FeedID are edited.
            If Me.Feeds.Count > 0 Then
                For x As Integer = 0 To Me.Feeds.Count - 1
                    If TypeOf Me(x) Is clsFeed Then
                        If DirectCast(Me(x), clsFeed).ID = FeedID Then DirectCast(Me(x), clsFeed).Edit_Feed_Value(Variable, Value, EditedBy, LUD)
                    ElseIf TypeOf Me(x) Is clsComposite Then
                        DirectCast(Me(x), clsComposite).Edit_Feed_Value(FeedID, Variable, Value, EditedBy, LUD)
                    End If
                Next
            End If
        End If
        ' Runs at every level of the recursion, so each composite on the path recomputes after the
        ' edit below it.
        Call ComputeWeightedAverages()
    End Sub

#End Region

#Region "Weighted Average Values of Constituent Feeds"

    ''' <summary>
    ''' Cached results of ComputeWeightedAverages. Each run overwrites all of them, and the matching
    ''' read-only property reads each one.
    ''' </summary>
    Private _BasePrice As Single
    Private _DM As Single
    Private _Conc As Single
    Private _Forage As Single
    Private _CP As Single
    Private _SP As Single
    Private _NPN As Single
    Private _NH3_DM As Single
    Private _ADIP As Single
    Private _ADIP_DM As Single
    Private _NDIP As Single
    Private _NDIP_DM As Single
    Private _NFC As Single
    Private _Acetic As Single
    Private _Propionic As Single
    Private _Butyric As Single
    Private _Lactic As Single
    Private _OtherOas As Single
    Private _Sugar As Single
    Private _Starch As Single
    Private _SolFiber As Single
    Private _ADF As Single
    Private _NDF As Single
    Private _peNDF As Single
    Private _Lignin As Single
    Private _Lignin_DM As Single
    Private _Ash As Single
    Private _Met As Single
    Private _Lys As Single
    Private _Arg As Single
    Private _Thr As Single
    Private _Leu As Single
    Private _Ile As Single
    Private _Val As Single
    Private _His As Single
    Private _Phe As Single
    Private _Trp As Single
    Private _Leucine As Single
    Private _Isoleucine As Single
    Private _Valine As Single
    Private _EE As Single
    Private _TFA_EE As Single
    Private _TFA_DM As Single
    Private _Glycerol As Single
    Private _Pigment As Single
    Private _C12_0 As Single
    Private _C14_0 As Single
    Private _C16_0 As Single
    Private _C16_1 As Single
    Private _C18_0 As Single
    Private _C18_1_Trans As Single
    Private _C18_1_Cis As Single
    Private _C18_2 As Single
    Private _C18_3 As Single
    Private _OtherLipid As Single
    Private _NEl_3X As Single
    Private _Ca As Single
    Private _P As Single
    Private _Mg As Single
    Private _K As Single
    Private _S As Single
    Private _Na As Single
    Private _Cl As Single
    Private _Fe As Single
    Private _Zn As Single
    Private _Cu As Single
    Private _Mn As Single
    Private _Se As Single
    Private _Co As Single
    Private _I As Single
    Private _VitA As Single
    Private _VitD As Single
    Private _VitE As Single
    Private _Ca_BioAvail As Single
    Private _P_BioAvail As Single
    Private _Mg_BioAvail As Single
    Private _K_BioAvail As Single
    Private _S_BioAvail As Single
    Private _Na_BioAvail As Single
    Private _Cl_BioAvail As Single
    Private _Fe_BioAvail As Single
    Private _Zn_BioAvail As Single
    Private _Cu_BioAvail As Single
    Private _Mn_BioAvail As Single
    Private _Se_BioAvail As Single
    Private _Co_BioAvail As Single
    Private _I_BioAvail As Single
    Private _VitA_BioAvail As Single
    Private _VitD_BioAvail As Single
    Private _VitE_BioAvail As Single
    Private _Monensin As Single
    Private _Lasalocid As Single
    Private _Decoquinate As Single
    Private _Yeast As Single
    Private _Beta_Agonist As Single
    Private _Virginiamycin As Single
    Private _Aureomycin As Single
    Private _Chlortetracycline As Single
    Private _Oxytetracycline As Single
    Private _Salinomycin As Single
    Private _Zinc_Bacitracin As Single
    Private _Niacin As Single
    Private _Biotin As Single
    Private _Choline As Single
    Private _Chromium As Single
    Private _Org_Chromium As Single
    Private _Org_Zinc As Single
    Private _Org_Copper As Single
    Private _Org_Manganese As Single
    Private _Org_Selenium As Single
    Private _Org_Cobalt As Single
    Private _Enzymes As Single
    Private _Toxin_Binders As Single
    Private _Flavor As Single
    Private _Inputted_DCAD1 As Single
    Private _Inputted_DCAD2 As Single

    ''' <summary>
    ''' Rebuilds every cached value from the children. Most values are sums of each child's DM
    ''' fraction times the child's value; the price uses AF fractions instead. DM, SP, NPN, ADIP,
    ''' NDIP, peNDF and Lignin are turned back into ratios after the loop. The weighting assumes the
    ''' DM shares add up to 100, which SetFeeds_DM produces.
    ''' </summary>
    Public Sub ComputeWeightedAverages()

        Dim Sum_Price As Single = 0
        Dim Sum_DMper As Single = 0
        Dim Sum_Conc As Single = 0
        Dim Sum_Forage As Single = 0
        Dim Sum_CP As Single = 0
        Dim Sum_SP As Single = 0
        Dim Sum_NH3 As Single = 0
        Dim Sum_ADIP As Single = 0
        Dim Sum_NDIP As Single = 0
        Dim Sum_NFC As Single = 0
        Dim Sum_Acetic As Single = 0
        Dim Sum_Propionic As Single = 0
        Dim Sum_Butyric As Single = 0
        Dim Sum_Lactic As Single = 0
        Dim Sum_OtherOas As Single = 0
        Dim Sum_Sugar As Single = 0
        Dim Sum_Starch As Single = 0
        Dim Sum_SolFiber As Single = 0
        Dim Sum_ADF As Single = 0
        Dim Sum_NDF As Single = 0
        Dim Sum_peNDF As Single = 0
        Dim Sum_Lignin As Single = 0
        Dim Sum_Ash As Single = 0
        Dim Sum_Met As Single = 0
        Dim Sum_Lys As Single = 0
        Dim Sum_Arg As Single = 0
        Dim Sum_Thr As Single = 0
        Dim Sum_Leu As Single = 0
        Dim Sum_Ile As Single = 0
        Dim Sum_Val As Single = 0
        Dim Sum_His As Single = 0
        Dim Sum_Phe As Single = 0
        Dim Sum_Trp As Single = 0
        Dim Sum_Leucine As Single = 0
        Dim Sum_Isoleucine As Single = 0
        Dim Sum_Valine As Single = 0
        Dim Sum_EE As Single = 0
        Dim Sum_TFA_EE As Single = 0
        Dim Sum_TFA_DM As Single = 0
        Dim Sum_Glycerol As Single = 0
        Dim Sum_Pigment As Single = 0
        Dim Sum_C12_0 As Single = 0
        Dim Sum_C14_0 As Single = 0
        Dim Sum_C16_0 As Single = 0
        Dim Sum_C16_1 As Single = 0
        Dim Sum_C18_0 As Single = 0
        Dim Sum_C18_1_Trans As Single = 0
        Dim Sum_C18_1_Cis As Single = 0
        Dim Sum_C18_2 As Single = 0
        Dim Sum_C18_3 As Single = 0
        Dim Sum_OtherLipid As Single = 0
        Dim Sum_NEl_3X As Single = 0
        Dim Sum_Ca As Single = 0
        Dim Sum_P As Single = 0
        Dim Sum_Mg As Single = 0
        Dim Sum_K As Single = 0
        Dim Sum_S As Single = 0
        Dim Sum_Na As Single = 0
        Dim Sum_Cl As Single = 0
        Dim Sum_Fe As Single = 0
        Dim Sum_Zn As Single = 0
        Dim Sum_Cu As Single = 0
        Dim Sum_Mn As Single = 0
        Dim Sum_Se As Single = 0
        Dim Sum_Co As Single = 0
        Dim Sum_I As Single = 0
        Dim Sum_VitA As Single = 0
        Dim Sum_VitD As Single = 0
        Dim Sum_VitE As Single = 0
        Dim Sum_Ca_BioAvail As Single = 0
        Dim Sum_P_BioAvail As Single = 0
        Dim Sum_Mg_BioAvail As Single = 0
        Dim Sum_K_BioAvail As Single = 0
        Dim Sum_S_BioAvail As Single = 0
        Dim Sum_Na_BioAvail As Single = 0
        Dim Sum_Cl_BioAvail As Single = 0
        Dim Sum_Fe_BioAvail As Single = 0
        Dim Sum_Zn_BioAvail As Single = 0
        Dim Sum_Cu_BioAvail As Single = 0
        Dim Sum_Mn_BioAvail As Single = 0
        Dim Sum_Se_BioAvail As Single = 0
        Dim Sum_Co_BioAvail As Single = 0
        Dim Sum_I_BioAvail As Single = 0
        Dim Sum_VitA_BioAvail As Single = 0
        Dim Sum_VitD_BioAvail As Single = 0
        Dim Sum_VitE_BioAvail As Single = 0
        Dim Sum_Monensin As Single = 0
        Dim Sum_Lasalocid As Single = 0
        Dim Sum_Decoquinate As Single = 0
        Dim Sum_Yeast As Single = 0
        Dim Sum_Beta_Agonist As Single = 0
        Dim Sum_Virginiamycin As Single = 0
        Dim Sum_Aureomycin As Single = 0
        Dim Sum_Chlortetracycline As Single = 0
        Dim Sum_Oxytetracycline As Single = 0
        Dim Sum_Salinomycin As Single = 0
        Dim Sum_Zinc_Bacitracin As Single = 0
        Dim Sum_Niacin As Single = 0
        Dim Sum_Biotin As Single = 0
        Dim Sum_Choline As Single = 0
        Dim Sum_Chromium As Single = 0
        Dim Sum_Org_Chromium As Single = 0
        Dim Sum_Org_Zinc As Single = 0
        Dim Sum_Org_Copper As Single = 0
        Dim Sum_Org_Manganese As Single = 0
        Dim Sum_Org_Selenium As Single = 0
        Dim Sum_Org_Cobalt As Single = 0
        Dim Sum_Enzymes As Single = 0
        Dim Sum_Toxin_Binders As Single = 0
        Dim Sum_Flavor As Single = 0
        Dim Sum_Inputted_DCAD1 As Single = 0
        Dim Sum_Inputted_DCAD2 As Single = 0
        Dim DMfrac, AFfrac As Single
        Dim Sum_AF As Single = 0

        ' With no children, all sums stay 0. The ratio assignments below then divide 0 by 0 and
        ' leave NaN, while the plain sums and BasePrice become 0.
        If _Feeds.Count > 0 Then
            For f As Integer = 0 To _Feeds.Count - 1
                DMfrac = _DMper(f) / 100
                AFfrac = _AFper(f) / 100
                ' For a child composite, this WorkingPrice read recomputes the child unless its
                ' price is independent. Example: AF shares 70.59 and 29.41 with prices 100 and 200
                ' give about 70.59 + 58.82 = 129.41.
                Sum_Price += AFfrac * Me(f).WorkingPrice
                Sum_DMper += _DMper(f)
                ' Reading DM also recomputes a child composite, and this read comes before the
                ' nutrient reads below, so they see the child's fresh values. A child with DM 0
                ' makes Sum_AF infinite and _DM 0.
                Sum_AF += _DMper(f) / (Me(f).DM / 100)
                Sum_Conc += DMfrac * Me(f).Conc
                Sum_Forage += DMfrac * Me(f).Forage
                Sum_CP += DMfrac * Me(f).CP
                ' SP, ADIP and NDIP are percentages of CP, so each is first turned into a share of
                ' the whole composite before it is averaged. NPN is in turn a percentage of that
                ' SP portion.
                Sum_SP += DMfrac * Me(f).CP * Me(f).SP / 100
                Sum_NH3 += DMfrac * Me(f).CP * Me(f).SP / 100 * Me(f).NPN / 100
                Sum_ADIP += DMfrac * Me(f).CP * Me(f).ADIP / 100
                Sum_NDIP += DMfrac * Me(f).CP * Me(f).NDIP / 100
                Sum_NFC += DMfrac * Me(f).NFC
                Sum_Acetic += DMfrac * Me(f).Acetic
                Sum_Propionic += DMfrac * Me(f).Propionic
                Sum_Butyric += DMfrac * Me(f).Butyric
                Sum_Lactic += DMfrac * Me(f).Lactic
                Sum_OtherOas += DMfrac * Me(f).OtherOas
                Sum_Sugar += DMfrac * Me(f).Sugar
                Sum_Starch += DMfrac * Me(f).Starch
                Sum_SolFiber += DMfrac * Me(f).SolFiber
                Sum_ADF += DMfrac * Me(f).ADF
                Sum_NDF += DMfrac * Me(f).NDF
                ' peNDF and Lignin are percentages of NDF, so they are weighted through the
                ' child's NDF in the same way.
                Sum_peNDF += DMfrac * Me(f).NDF * Me(f).peNDF / 100
                Sum_Lignin += DMfrac * Me(f).NDF * Me(f).Lignin / 100
                Sum_Ash += DMfrac * Me(f).Ash
                Sum_Met += DMfrac * Me(f).Met
                Sum_Lys += DMfrac * Me(f).Lys
                Sum_Arg += DMfrac * Me(f).Arg
                Sum_Thr += DMfrac * Me(f).Thr
                Sum_Leu += DMfrac * Me(f).Leu
                Sum_Ile += DMfrac * Me(f).Ile
                Sum_Val += DMfrac * Me(f).Val
                Sum_His += DMfrac * Me(f).His
                Sum_Phe += DMfrac * Me(f).Phe
                Sum_Trp += DMfrac * Me(f).Trp
                Sum_Leucine += DMfrac * Me(f).Leucine
                Sum_Isoleucine += DMfrac * Me(f).Isoleucine
                Sum_Valine += DMfrac * Me(f).Valine
                Sum_EE += DMfrac * Me(f).EE
                Sum_TFA_EE += DMfrac * Me(f).TFA_EE
                Sum_TFA_DM += DMfrac * Me(f).TFA_DM
                Sum_Glycerol += DMfrac * Me(f).Glycerol
                Sum_Pigment += DMfrac * Me(f).Pigment
                Sum_C12_0 += DMfrac * Me(f).C12_0
                Sum_C14_0 += DMfrac * Me(f).C14_0
                Sum_C16_0 += DMfrac * Me(f).C16_0
                Sum_C16_1 += DMfrac * Me(f).C16_1
                Sum_C18_0 += DMfrac * Me(f).C18_0
                Sum_C18_1_Trans += DMfrac * Me(f).C18_1_Trans
                Sum_C18_1_Cis += DMfrac * Me(f).C18_1_Cis
                Sum_C18_2 += DMfrac * Me(f).C18_2
                Sum_C18_3 += DMfrac * Me(f).C18_3
                Sum_OtherLipid += DMfrac * Me(f).OtherLipid
                Sum_NEl_3X += DMfrac * Me(f).NEl_3X
                Sum_Ca += DMfrac * Me(f).Ca
                Sum_P += DMfrac * Me(f).P
                Sum_Mg += DMfrac * Me(f).Mg
                Sum_K += DMfrac * Me(f).K
                Sum_S += DMfrac * Me(f).S
                Sum_Na += DMfrac * Me(f).Na
                Sum_Cl += DMfrac * Me(f).Cl
                Sum_Fe += DMfrac * Me(f).Fe
                Sum_Zn += DMfrac * Me(f).Zn
                Sum_Cu += DMfrac * Me(f).Cu
                Sum_Mn += DMfrac * Me(f).Mn
                Sum_Se += DMfrac * Me(f).Se
                Sum_Co += DMfrac * Me(f).Co
                Sum_I += DMfrac * Me(f).I
                Sum_VitA += DMfrac * Me(f).VitA
                Sum_VitD += DMfrac * Me(f).VitD
                Sum_VitE += DMfrac * Me(f).VitE
                Sum_Ca_BioAvail += DMfrac * Me(f).Ca_BioAvail
                Sum_P_BioAvail += DMfrac * Me(f).P_BioAvail
                Sum_Mg_BioAvail += DMfrac * Me(f).Mg_BioAvail
                Sum_K_BioAvail += DMfrac * Me(f).K_BioAvail
                Sum_S_BioAvail += DMfrac * Me(f).S_BioAvail
                Sum_Na_BioAvail += DMfrac * Me(f).Na_BioAvail
                Sum_Cl_BioAvail += DMfrac * Me(f).Cl_BioAvail
                Sum_Fe_BioAvail += DMfrac * Me(f).Fe_BioAvail
                Sum_Zn_BioAvail += DMfrac * Me(f).Zn_BioAvail
                Sum_Cu_BioAvail += DMfrac * Me(f).Cu_BioAvail
                Sum_Mn_BioAvail += DMfrac * Me(f).Mn_BioAvail
                Sum_Se_BioAvail += DMfrac * Me(f).Se_BioAvail
                Sum_Co_BioAvail += DMfrac * Me(f).Co_BioAvail
                Sum_I_BioAvail += DMfrac * Me(f).I_BioAvail
                Sum_VitA_BioAvail += DMfrac * Me(f).VitA_BioAvail
                Sum_VitD_BioAvail += DMfrac * Me(f).VitD_BioAvail
                Sum_VitE_BioAvail += DMfrac * Me(f).VitE_BioAvail
                Sum_Monensin += DMfrac * Me(f).Monensin
                Sum_Lasalocid += DMfrac * Me(f).Lasalocid
                Sum_Decoquinate += DMfrac * Me(f).Decoquinate
                Sum_Yeast += DMfrac * Me(f).Yeast
                Sum_Beta_Agonist += DMfrac * Me(f).Beta_Agonist
                Sum_Virginiamycin += DMfrac * Me(f).Virginiamycin
                Sum_Aureomycin += DMfrac * Me(f).Aureomycin
                Sum_Chlortetracycline += DMfrac * Me(f).Chlortetracycline
                Sum_Oxytetracycline += DMfrac * Me(f).Oxytetracycline
                Sum_Salinomycin += DMfrac * Me(f).Salinomycin
                Sum_Zinc_Bacitracin += DMfrac * Me(f).Zinc_Bacitracin
                Sum_Niacin += DMfrac * Me(f).Niacin
                Sum_Biotin += DMfrac * Me(f).Biotin
                Sum_Choline += DMfrac * Me(f).Choline
                Sum_Chromium += DMfrac * Me(f).Chromium
                Sum_Org_Chromium += DMfrac * Me(f).Org_Chromium
                Sum_Org_Zinc += DMfrac * Me(f).Org_Zinc
                Sum_Org_Copper += DMfrac * Me(f).Org_Copper
                Sum_Org_Manganese += DMfrac * Me(f).Org_Manganese
                Sum_Org_Selenium += DMfrac * Me(f).Org_Selenium
                Sum_Org_Cobalt += DMfrac * Me(f).Org_Cobalt
                Sum_Enzymes += DMfrac * Me(f).Enzymes
                Sum_Toxin_Binders += DMfrac * Me(f).Toxin_Binders
                Sum_Flavor += DMfrac * Me(f).Flavor
                Sum_Inputted_DCAD1 += DMfrac * Me(f).Inputted_DCAD1
                Sum_Inputted_DCAD2 += DMfrac * Me(f).Inputted_DCAD2
            Next
        End If

        _BasePrice = Sum_Price
        ' DM is the total DM share over the total AF amount: shares 60 and 40 at DM values 50 and
        ' 80 give 100/(120+50)*100, about 58.82.
        _DM = Sum_DMper / Sum_AF * 100
        _Conc = Sum_Conc
        _Forage = Sum_Forage
        _CP = Sum_CP
        ' Converts the CP-based sums back into percentages of CP. Example: equal shares of
        ' children with CP 10 and SP 40, and CP 20 and SP 20, give Sum_CP 15 and Sum_SP 2+2=4, so
        ' SP is 4/15*100, about 26.67. If Sum_CP is 0, these values come out NaN.
        _SP = Sum_SP / Sum_CP * 100
        ' NPN is expressed against the SP portion, not against CP; NH3_DM keeps the
        ' whole-composite share.
        _NPN = Sum_NH3 / Sum_SP * 100
        _NH3_DM = Sum_NH3
        _ADIP = Sum_ADIP / Sum_CP * 100
        _ADIP_DM = Sum_ADIP
        _NDIP = Sum_NDIP / Sum_CP * 100
        _NDIP_DM = Sum_NDIP
        _NFC = Sum_NFC
        _Acetic = Sum_Acetic
        _Propionic = Sum_Propionic
        _Butyric = Sum_Butyric
        _Lactic = Sum_Lactic
        _OtherOas = Sum_OtherOas
        _Sugar = Sum_Sugar
        _Starch = Sum_Starch
        _SolFiber = Sum_SolFiber
        _ADF = Sum_ADF
        _NDF = Sum_NDF
        ' peNDF and Lignin go back to percentages of NDF, while Lignin_DM keeps the share of the
        ' whole composite.
        _peNDF = Sum_peNDF / Sum_NDF * 100
        _Lignin = Sum_Lignin / Sum_NDF * 100
        _Lignin_DM = Sum_Lignin
        _Ash = Sum_Ash
        _Met = Sum_Met
        _Lys = Sum_Lys
        _Arg = Sum_Arg
        _Thr = Sum_Thr
        _Leu = Sum_Leu
        _Ile = Sum_Ile
        _Val = Sum_Val
        _His = Sum_His
        _Phe = Sum_Phe
        _Trp = Sum_Trp
        _Leucine = Sum_Leucine
        _Isoleucine = Sum_Isoleucine
        _Valine = Sum_Valine
        _EE = Sum_EE
        _TFA_EE = Sum_TFA_EE
        _TFA_DM = Sum_TFA_DM
        _Glycerol = Sum_Glycerol
        _Pigment = Sum_Pigment
        _C12_0 = Sum_C12_0
        _C14_0 = Sum_C14_0
        _C16_0 = Sum_C16_0
        _C16_1 = Sum_C16_1
        _C18_0 = Sum_C18_0
        _C18_1_Trans = Sum_C18_1_Trans
        _C18_1_Cis = Sum_C18_1_Cis
        _C18_2 = Sum_C18_2
        _C18_3 = Sum_C18_3
        _OtherLipid = Sum_OtherLipid
        _NEl_3X = Sum_NEl_3X
        _Ca = Sum_Ca
        _P = Sum_P
        _Mg = Sum_Mg
        _K = Sum_K
        _S = Sum_S
        _Na = Sum_Na
        _Cl = Sum_Cl
        _Fe = Sum_Fe
        _Zn = Sum_Zn
        _Cu = Sum_Cu
        _Mn = Sum_Mn
        _Se = Sum_Se
        _Co = Sum_Co
        _I = Sum_I
        _VitA = Sum_VitA
        _VitD = Sum_VitD
        _VitE = Sum_VitE
        _Ca_BioAvail = Sum_Ca_BioAvail
        _P_BioAvail = Sum_P_BioAvail
        _Mg_BioAvail = Sum_Mg_BioAvail
        _K_BioAvail = Sum_K_BioAvail
        _S_BioAvail = Sum_S_BioAvail
        _Na_BioAvail = Sum_Na_BioAvail
        _Cl_BioAvail = Sum_Cl_BioAvail
        _Fe_BioAvail = Sum_Fe_BioAvail
        _Zn_BioAvail = Sum_Zn_BioAvail
        _Cu_BioAvail = Sum_Cu_BioAvail
        _Mn_BioAvail = Sum_Mn_BioAvail
        _Se_BioAvail = Sum_Se_BioAvail
        _Co_BioAvail = Sum_Co_BioAvail
        _I_BioAvail = Sum_I_BioAvail
        _VitA_BioAvail = Sum_VitA_BioAvail
        _VitD_BioAvail = Sum_VitD_BioAvail
        _VitE_BioAvail = Sum_VitE_BioAvail
        _Monensin = Sum_Monensin
        _Lasalocid = Sum_Lasalocid
        _Decoquinate = Sum_Decoquinate
        _Yeast = Sum_Yeast
        _Beta_Agonist = Sum_Beta_Agonist
        _Virginiamycin = Sum_Virginiamycin
        _Aureomycin = Sum_Aureomycin
        _Chlortetracycline = Sum_Chlortetracycline
        _Oxytetracycline = Sum_Oxytetracycline
        _Salinomycin = Sum_Salinomycin
        _Zinc_Bacitracin = Sum_Zinc_Bacitracin
        _Niacin = Sum_Niacin
        _Biotin = Sum_Biotin
        _Choline = Sum_Choline
        _Chromium = Sum_Chromium
        _Org_Chromium = Sum_Org_Chromium
        _Org_Zinc = Sum_Org_Zinc
        _Org_Copper = Sum_Org_Copper
        _Org_Manganese = Sum_Org_Manganese
        _Org_Selenium = Sum_Org_Selenium
        _Org_Cobalt = Sum_Org_Cobalt
        _Enzymes = Sum_Enzymes
        _Toxin_Binders = Sum_Toxin_Binders
        _Flavor = Sum_Flavor
        _Inputted_DCAD1 = Sum_Inputted_DCAD1
        _Inputted_DCAD2 = Sum_Inputted_DCAD2

    End Sub

#End Region

#Region "Feed Control & Composite Functions"

    ''' <summary>
    ''' Searches every depth for a child of either type with this ID; unlike ContainsFeed, the
    ''' recursion continues through all nested composites.
    ''' </summary>
    Public Function FeedInUse(ByVal FeedID As String) As Boolean

        Dim InUse As Boolean = False

        If Me.Feeds.Count > 0 Then

            For d As Integer = 0 To Me.Feeds.Count - 1
                If TypeOf Me.Feeds(d) Is clsFeed Then
                    If DirectCast(Me.Feeds(d), clsFeed).ID = FeedID Then
                        InUse = True
                        Exit For
                    End If
                ElseIf TypeOf Me.Feeds(d) Is clsComposite Then
                    If DirectCast(Me.Feeds(d), clsComposite).ID = FeedID Then
                        InUse = True
                        Exit For
                    End If
                    If DirectCast(Me.Feeds(d), clsComposite).FeedInUse(FeedID) Then
                        InUse = True
                        Exit For
                    End If
                End If
            Next

        End If

        Return InUse

    End Function

    ''' <summary>
    ''' Swaps the first direct child with this ID for Fd at the same position, so the parallel
    ''' percentage lists still line up and Fd takes over the old entry's shares. Nested composites
    ''' are not searched, cached values are not recomputed, and Fd is stored as given, not copied.
    ''' </summary>
    Public Sub ReplaceFeed(ByVal Fd As Object, ByVal FeedID As String)

        Dim Idx As Integer = -1

        If Me.Feeds.Count > 0 Then

            For w As Integer = 0 To _Feeds.Count - 1

                If TypeOf _Feeds(w) Is clsFeed Then
                    If DirectCast(_Feeds(w), clsFeed).ID = FeedID Then
                        Idx = w
                        Exit For
                    End If
                ElseIf TypeOf _Feeds(w) Is clsComposite Then
                    If DirectCast(_Feeds(w), clsComposite).ID = FeedID Then
                        Idx = w
                        Exit For
                    End If
                End If

            Next

        End If

        ' After the insert at Idx+1, the old entry is still at Idx, so removing Idx leaves Fd in
        ' its place. An unknown ID leaves Idx at -1, and nothing changes.
        If Idx >= 0 Then
            _Feeds.Insert(Idx + 1, Fd)
            _Feeds.RemoveAt(Idx)
        End If

    End Sub
    ''' <summary>
    ''' Replaces a match by ID at this level and recurses into child composites. When Fd is a
    ''' clsFeed, composite children are always searched; when Fd is a composite, a composite child
    ''' with the same ID is replaced and the others are searched. At each level only the last
    ''' matching index is replaced, because the loop does not exit early.
    ''' </summary>
    Public Sub Replace_Feed(ByVal Fd As Object)

        Dim Idx As Integer = -1
        Dim FeedID As String
        Dim IsComp As Boolean
        If TypeOf Fd Is clsFeed Then
            FeedID = DirectCast(Fd, clsFeed).ID
            IsComp = False
        Else
            ' Anything that is not a clsFeed is cast to clsComposite, so any other type raises an
            ' invalid cast exception.
            FeedID = DirectCast(Fd, clsComposite).ID
            IsComp = True
        End If

        If _Feeds.Count > 0 Then

            For w As Integer = 0 To _Feeds.Count - 1

                If TypeOf _Feeds(w) Is clsFeed Then
                    If DirectCast(_Feeds(w), clsFeed).ID = FeedID Then Idx = w
                Else
                    If IsComp Then
                        If DirectCast(_Feeds(w), clsComposite).ID = FeedID Then
                            Idx = w
                        Else
                            DirectCast(_Feeds(w), clsComposite).Replace_Feed(Fd)
                        End If
                    Else
                        DirectCast(_Feeds(w), clsComposite).Replace_Feed(Fd)
                    End If
                End If

            Next

        End If

        ' The same Fd object is placed at every level where it matches, so those places share one
        ' instance. The percentages stay as they were, and nothing is recomputed.
        If Idx >= 0 Then
            _Feeds.Insert(Idx + 1, Fd)
            _Feeds.RemoveAt(Idx)
        End If

    End Sub

    ''' <summary>
    ''' Collects every non-empty password: this composite's first, then its children's, depth-first
    ''' in list order. Duplicates are kept. Each Count read and each index read on a child composite
    ''' rebuilds that child's list.
    ''' </summary>
    Public Function CompPasswords() As List(Of String)

        CompPasswords = New List(Of String)

        If Me.Password <> "" Then CompPasswords.Add(Me.Password)

        If Me.Feeds.Count > 0 Then
            For f As Integer = 0 To Me.Feeds.Count - 1
                If TypeOf Me.Feeds(f) Is clsFeed Then
                    If DirectCast(Me.Feeds(f), clsFeed).Password <> "" Then CompPasswords.Add(DirectCast(Me.Feeds(f), clsFeed).Password)
                Else
                    If DirectCast(Me.Feeds(f), clsComposite).CompPasswords.Count > 0 Then
                        For p As Integer = 0 To DirectCast(Me.Feeds(f), clsComposite).CompPasswords.Count - 1
                            CompPasswords.Add(DirectCast(Me.Feeds(f), clsComposite).CompPasswords(p))
                        Next
                    End If
                End If
            Next
        End If

    End Function

#End Region

#Region "Set Composite WFO Functions"

    ''' <summary>
    ''' Sets all four inventory values at once. They do not take part in ComputeWeightedAverages, so
    ''' no recompute follows.
    ''' </summary>
    Public Sub Set_WFO_Values(ByVal InvAmt As Single, ByVal InvDays As Integer, ByVal ShrinkPer As Single, ByVal MinPerUsed As Single)
        _InventoryAmount = InvAmt
        _InventoryDays = InvDays
        _ShrinkPercentage = ShrinkPer
        _MinPercentageUsed = MinPerUsed
    End Sub

#End Region

End Class
