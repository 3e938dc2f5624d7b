''' <summary>
''' Holds one named, dated set of cattle-feeding cost, fee and sale-price inputs as plain get/set
''' properties over private fields, with no validation or arithmetic of its own. An instance is
''' built either fresh from a name and date, or as a copy of another instance under the same or a
''' new name. Both constructors stamp LastUpdateDate with the current local time, and no other
''' setter touches it. NameAndDate is the only derived value, and it is rebuilt on every read.
''' </summary>
Public Class clsEconomics

    ''' <summary>
    ''' The copying constructor carries _EconID over unchanged, so a copy has its template's ID
    ''' until a caller assigns another. The name-and-date constructor leaves it 0.
    ''' </summary>
    Private _EconID As Long
    Private _EconName As String
    Private _EconDate As Date

    ''' <summary>
    ''' _EconIndex starts at 0 in the name-and-date constructor and is copied by the copying
    ''' constructor.
    ''' </summary>
    Private _EconIndex As Integer
    Private _LastUpdateDate As Date
    Private _Notes As String

    ''' <summary>
    ''' In the name-and-date constructor, every cost, fee, price and count field from here down
    ''' starts at 0 and _BetaAgonistUsed at False. The copying constructor copies each one from the
    ''' template.
    ''' </summary>
    Private _PurchasePrice As Single
    Private _YardageFee As Single
    Private _InterestOnAnimals As Single
    Private _InterestOnFeed As Single
    Private _TruckingInFee As Single
    Private _ProcessingInFee As Single
    ''' <summary>
    ''' _NumImplants and _ImplantCost are stored separately, and this class never multiplies them.
    ''' </summary>
    Private _NumImplants As Integer
    Private _ImplantCost As Single
    Private _BetaAgonistUsed As Boolean
    ''' <summary>
    ''' No range is enforced on _SalePercentChoice, so it holds whatever scale the caller uses.
    ''' </summary>
    Private _SalePercentChoice As Single
    Private _SaleSelectPrice As Single
    Private _SaleChoicePrice As Single
    Private _TruckingOutFee As Single
    Private _SalesFee As Single

    ''' <summary>
    ''' _NameAndDate is written only by the NameAndDate getter, and nothing else in the class reads
    ''' it.
    ''' </summary>
    Private _NameAndDate As String

    Public Property EconID() As Long
        Get
            Return _EconID
        End Get
        Set(ByVal value As Long)
            _EconID = value
        End Set
    End Property
    Public Property EconName() As String
        Get
            Return _EconName
        End Get
        Set(ByVal value As String)
            _EconName = value
        End Set
    End Property
    Public Property EconDate() As Date
        Get
            Return _EconDate
        End Get
        Set(ByVal value As Date)
            _EconDate = value
        End Set
    End Property

    Public Property EconIndex() As Integer
        Get
            Return _EconIndex
        End Get
        Set(ByVal value As Integer)
            _EconIndex = value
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

    Public Property PurchasePrice() As Single
        Get
            Return _PurchasePrice
        End Get
        Set(ByVal value As Single)
            _PurchasePrice = value
        End Set
    End Property
    Public Property YardageFee() As Single
        Get
            Return _YardageFee
        End Get
        Set(ByVal value As Single)
            _YardageFee = value
        End Set
    End Property
    Public Property InterestOnAnimals() As Single
        Get
            Return _InterestOnAnimals
        End Get
        Set(ByVal value As Single)
            _InterestOnAnimals = value
        End Set
    End Property
    Public Property InterestOnFeed() As Single
        Get
            Return _InterestOnFeed
        End Get
        Set(ByVal value As Single)
            _InterestOnFeed = value
        End Set
    End Property
    Public Property TruckingInFee() As Single
        Get
            Return _TruckingInFee
        End Get
        Set(ByVal value As Single)
            _TruckingInFee = value
        End Set
    End Property
    Public Property ProcessingInFee() As Single
        Get
            Return _ProcessingInFee
        End Get
        Set(ByVal value As Single)
            _ProcessingInFee = value
        End Set
    End Property
    Public Property NumImplants() As Integer
        Get
            Return _NumImplants
        End Get
        Set(ByVal value As Integer)
            _NumImplants = value
        End Set
    End Property
    Public Property ImplantCost() As Single
        Get
            Return _ImplantCost
        End Get
        Set(ByVal value As Single)
            _ImplantCost = value
        End Set
    End Property
    Public Property BetaAgonistUsed() As Boolean
        Get
            Return _BetaAgonistUsed
        End Get
        Set(ByVal value As Boolean)
            _BetaAgonistUsed = value
        End Set
    End Property
    Public Property SalePercentChoice() As Single
        Get
            Return _SalePercentChoice
        End Get
        Set(ByVal value As Single)
            _SalePercentChoice = value
        End Set
    End Property
    Public Property SaleSelectPrice() As Single
        Get
            Return _SaleSelectPrice
        End Get
        Set(ByVal value As Single)
            _SaleSelectPrice = value
        End Set
    End Property
    Public Property SaleChoicePrice() As Single
        Get
            Return _SaleChoicePrice
        End Get
        Set(ByVal value As Single)
            _SaleChoicePrice = value
        End Set
    End Property
    Public Property TruckingOutFee() As Single
        Get
            Return _TruckingOutFee
        End Get
        Set(ByVal value As Single)
            _TruckingOutFee = value
        End Set
    End Property
    Public Property SalesFee() As Single
        Get
            Return _SalesFee
        End Get
        Set(ByVal value As Single)
            _SalesFee = value
        End Set
    End Property

    ''' <summary>
    ''' The text is rebuilt from the current name and date on each read, so later changes to either
    ''' show at once. The Date becomes text through concatenation, which follows the current
    ''' culture's format. A Nothing name contributes nothing, leaving just the separator and the
    ''' date.
    ''' </summary>
    Public ReadOnly Property NameAndDate() As String
        Get
            _NameAndDate = _EconName & " -- " & _EconDate
            Return _NameAndDate
        End Get
    End Property

    ''' <summary>
    ''' Only the name, date, update stamp and Notes are set here. Notes gets an empty string rather
    ''' than Nothing.
    ''' </summary>
    Public Sub New(ByVal EconName As String, ByVal EconDate As Date)
        _EconName = EconName
        _EconDate = EconDate
        _LastUpdateDate = Now
        _Notes = ""
    End Sub

    ''' <summary>
    ''' Copies each stored input field by field, but takes the name from newName when one is given
    ''' and stamps LastUpdateDate with Now instead of copying it. The template must not be Nothing,
    ''' because its members are read at once. Example: template A with newName omitted gives a copy
    ''' named A; passing B gives B with A's ID, date and values.
    ''' </summary>
    Public Sub New(ByVal ExistingEconTemplate As clsEconomics, Optional ByVal newName As String = "")
        ' An omitted or empty newName keeps the template's name. A Nothing newName also equals ""
        ' under Visual Basic string comparison, so it takes the same branch.
        If newName = "" Then newName = ExistingEconTemplate.EconName

        With ExistingEconTemplate
            _EconID = .EconID
            _EconName = newName
            _EconDate = .EconDate

            _EconIndex = .EconIndex
            _LastUpdateDate = Now
            _Notes = .Notes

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
        End With

    End Sub

End Class
