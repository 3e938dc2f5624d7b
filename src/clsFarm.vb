''' <summary>
''' Holds a feedlot's identifying, version, contact and access details as plain properties, builds a
''' one-line header string from some of them, and looks up feeds in a list the caller supplies. The
''' constructor fills only the name, creation date, type and update date; every other field stays
''' Nothing or its default until set. The two feed lookups use the same key matching against each
''' feed's IDWithMill and differ only in returning presence or the feed itself.
''' </summary>
Public Class clsFarm

#Region "Private Variables"
    ''' <summary>
    ''' Each field below is reached only through its matching pass-through property. Apart from
    ''' those the constructor sets, none is checked or defaulted.
    ''' </summary>
    Private _FeedlotID As Long
    Private _FeedlotName As String
    Private _ProgramVersion As String
    Private _FeedlotFileVersion As Integer
    Private _CreationDate As Date
    Private _FeedlotType As String
    Private _OwnerName As String
    Private _ContactName As String
    Private _Address As String
    Private _Address2 As String
    Private _City As String
    Private _State As String
    Private _Zip As String
    Private _Country As String
    Private _Phone As String
    Private _Phone2 As String
    Private _CellPhone As String
    Private _Fax As String
    Private _Email As String
    Private _Comments As String
    Private _Formulator As String
    Private _LastUpdateDate As Date
    Private _Company_ID As String
    ''' <summary>
    ''' Declared as DateTime while its property uses Date; in Visual Basic these are the same type,
    ''' so nothing is converted.
    ''' </summary>
    Private _Access_Expiration_Date As DateTime

#End Region

#Region "Public Properties"
    Public Property FeedlotID() As Long
        Get
            Return _FeedlotID
        End Get
        Set(ByVal Value As Long)
            _FeedlotID = Value
        End Set
    End Property
    Public Property FeedlotName() As String
        Get
            Return _FeedlotName
        End Get
        Set(ByVal Value As String)
            _FeedlotName = Value
        End Set
    End Property
    Public Property ProgramVersion() As String
        Get
            Return _ProgramVersion
        End Get
        Set(ByVal Value As String)
            _ProgramVersion = Value
        End Set
    End Property
    Public Property FeedlotFileVersion() As Integer
        Get
            Return _FeedlotFileVersion
        End Get
        Set(ByVal Value As Integer)
            _FeedlotFileVersion = Value
        End Set
    End Property
    Public Property CreationDate() As Date
        Get
            Return _CreationDate
        End Get
        Set(ByVal Value As Date)
            _CreationDate = Value
        End Set
    End Property
    Public Property FeedlotType() As String
        Get
            Return _FeedlotType
        End Get
        Set(ByVal Value As String)
            _FeedlotType = Value
        End Set
    End Property
    Public Property OwnerName() As String
        Get
            Return _OwnerName
        End Get
        Set(ByVal Value As String)
            _OwnerName = Value
        End Set
    End Property
    Public Property ContactName() As String
        Get
            Return _ContactName
        End Get
        Set(ByVal Value As String)
            _ContactName = Value
        End Set
    End Property
    Public Property Address() As String
        Get
            Return _Address
        End Get
        Set(ByVal Value As String)
            _Address = Value
        End Set
    End Property
    Public Property Address2() As String
        Get
            Return _Address2
        End Get
        Set(ByVal Value As String)
            _Address2 = Value
        End Set
    End Property
    Public Property City() As String
        Get
            Return _City
        End Get
        Set(ByVal Value As String)
            _City = Value
        End Set
    End Property
    Public Property State() As String
        Get
            Return _State
        End Get
        Set(ByVal Value As String)
            _State = Value
        End Set
    End Property
    Public Property Zip() As String
        Get
            Return _Zip
        End Get
        Set(ByVal Value As String)
            _Zip = Value
        End Set
    End Property
    Public Property Country() As String
        Get
            Return _Country
        End Get
        Set(ByVal Value As String)
            _Country = Value
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return _Phone
        End Get
        Set(ByVal Value As String)
            _Phone = Value
        End Set
    End Property
    Public Property Phone2() As String
        Get
            Return _Phone2
        End Get
        Set(ByVal Value As String)
            _Phone2 = Value
        End Set
    End Property
    Public Property CellPhone() As String
        Get
            Return _CellPhone
        End Get
        Set(ByVal Value As String)
            _CellPhone = Value
        End Set
    End Property
    Public Property Fax() As String
        Get
            Return _Fax
        End Get
        Set(ByVal Value As String)
            _Fax = Value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal Value As String)
            _Email = Value
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return _Comments
        End Get
        Set(ByVal Value As String)
            _Comments = Value
        End Set
    End Property
    Public Property Formulator() As String
        Get
            Return _Formulator
        End Get
        Set(ByVal Value As String)
            _Formulator = Value
        End Set
    End Property
    Public Property LastUpdateDate() As Date
        Get
            Return _LastUpdateDate
        End Get
        Set(ByVal Value As Date)
            _LastUpdateDate = Value
        End Set
    End Property
    Public Property Company_ID() As String
        Get
            Return _Company_ID
        End Get
        Set(ByVal Value As String)
            _Company_ID = Value
        End Set
    End Property
    Public Property Access_Expiration_Date() As Date
        Get
            Return _Access_Expiration_Date
        End Get
        Set(ByVal Value As Date)
            _Access_Expiration_Date = Value
        End Set
    End Property

    ''' <summary>
    ''' Joins the name with each non-empty city, state, contact and phone, separated by spaced
    ''' dashes, and appends the mode when one is passed. State follows the city after a comma but
    ''' gets a dash when the city is empty. Name North, city Town, state ST, empty contact, phone
    ''' 123, mode Expert gives "North  -  Town, ST  -  123  -  Expert Mode". Visual Basic compares a
    ''' Nothing string equal to "", so unset fields are skipped too. The String result is returned
    ''' as Object.
    ''' </summary>
    Public ReadOnly Property FeedlotHeaderInfo(Optional ByVal ProgMode As String = "") As Object
        Get
            Dim str As String = _FeedlotName & IIf(_City = "", "", "  -  " & _City) & IIf(_State = "", "", IIf(_City = "", "  -  " & _State, ", " & _State)) & IIf(_ContactName = "", "", "  -  " & _ContactName) & IIf(_Phone = "", "", "  -  " & _Phone) & IIf(ProgMode = "", "", "  -  " & ProgMode & " Mode")
            Return str
        End Get
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>Public Method to Create a New Feedlot</summary>
    ''' <param name="FeedlotName">The name of the feedlot.</param>
    ''' <param name="CreationDate">An optional parameter that will be set to today's date by default.</param>
    ''' <remarks>
    ''' The default for FeedlotType is "Feedlot".
    ''' </remarks>
    Public Sub New(Optional ByVal FeedlotName As String = "Default Feedlot", Optional ByVal CreationDate As Date = #1/1/1900#)
        _FeedlotName = FeedlotName
        ' The default argument marks the creation date as not supplied. That value, and any date
        ' no later than one day after it, is replaced with today's date, so only a later date is
        ' kept. Today() carries no time of day, so both stamps here are at midnight.
        If CreationDate > #1/2/1900# Then
            _CreationDate = CreationDate
        Else
            _CreationDate = Today()
        End If
        _FeedlotType = "Feedlot"
        _LastUpdateDate = Today()
    End Sub

    ''' <summary>Public Property to Get a Feed if it exists on the Farm</summary>
    ''' <param name="Fds">List(Of clsFeed) of user feeds</param>
    ''' <param name="Name">Feed Name</param>
    ''' <param name="Source">Feed Source</param>
    ''' <param name="SourceID">Feed SourceID</param>
    ''' <param name="Mill_ID">Mill ID string if feed comes from a mill</param>
    ''' <returns>Boolean if feed exists on farm</returns>
    Public ReadOnly Property Feed_On_Farm(ByVal Fds As List(Of clsFeed), ByVal Name As String, ByVal Source As String, ByVal SourceID As String, ByVal Mill_ID As String) As Boolean
        Get
            ' An empty list returns False before any key is built. Otherwise GetFeedID turns the
            ' four arguments into one key, which is compared with each feed's IDWithMill in list
            ' order, stopping at the first match. The list must not be Nothing, since Count is
            ' read first.
            If Fds.Count = 0 Then
                Return False
            Else
                Dim ID_temp As String = GetFeedID(Name, Source, SourceID, Mill_ID)
                For x As Integer = 0 To Fds.Count - 1
                    If ID_temp = Fds(x).IDWithMill Then Return True
                Next
                Return False
            End If
        End Get
    End Property

    ''' <summary>Public Property to Get a Feed from the list</summary>
    ''' <param name="Fds">List(Of clsFeed) of user feeds</param>
    ''' <param name="Name">Feed Name</param>
    ''' <param name="Source">Feed Source</param>
    ''' <param name="SourceID">Feed SourceID</param>
    ''' <param name="Mill_ID">Mill ID string if feed comes from a mill</param>
    ''' <returns>clsFeed object, or Nothing if not found</returns>
    Public ReadOnly Property GetFeed(ByVal Fds As List(Of clsFeed), ByVal Name As String, ByVal Source As String, ByVal SourceID As String, ByVal Mill_ID As String) As clsFeed
        Get
            ' Uses the same key and scan as Feed_On_Farm, so this returns a feed exactly when that
            ' returns True. With duplicate keys in the list, the earliest entry is returned and
            ' later ones are never reached. Returns Nothing when the list is empty or no key
            ' matches.
            If Fds.Count = 0 Then
                Return Nothing
            Else
                Dim ID_temp As String = GetFeedID(Name, Source, SourceID, Mill_ID)
                For x As Integer = 0 To Fds.Count - 1
                    If ID_temp = Fds(x).IDWithMill Then Return Fds(x)
                Next
                Return Nothing
            End If
        End Get
    End Property

#End Region

End Class
