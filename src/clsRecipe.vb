''' <summary>
''' Holds a feed recipe as parallel per-feed lists: an ArrayList of clsFeed or clsComposite items,
''' plus lists of dry-matter percentages, as-fed percentages, record IDs and previous discounted NEm
''' concentrations, where index i of each list refers to the same feed. Amount-based entry points
''' turn absolute dry-matter or as-fed amounts into dry-matter percentages that sum to 100.
''' ReDefine_perAF_from_perDM and ReDefine_perDM_from_perAF then derive the other percentage list.
''' Amount, cost and total helpers work back from those percentages and each item's DM value. The
''' BuildWtdAvgNutrientValues methods average feed nutrients weighted by dry-matter share into the
''' read-only properties, which stay stale until a build runs again. Add_Feed, RemoveFeed and the
''' move methods change only the feed list and the dry-matter list, so the caller must rebuild the
''' other lists afterwards.
''' </summary>
Public Class clsRecipe
    ''' <summary>
    ''' Placeholder stored in DM by the build methods when the summed dry-matter ratio is 0 or less,
    ''' for example when the recipe has no feeds or every share is 0.
    ''' </summary>
    Private Const DMNOTDEFINEDVALUE As Double = 0.1

    Private _RecipeID As Long
    ''' <summary>
    ''' Identifies the table Feedlot for feed restrictions - only used for Excel import
    ''' </summary>
    Public Property RecipeID() As Long
        Get
            Return _RecipeID
        End Get
        Set(ByVal Value As Long)
            _RecipeID = Value
        End Set
    End Property
    Private _FdID As Long
    Private _Name As String
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property
    ''' <summary>
    ''' Items are clsFeed or clsComposite. Most methods test each item for both types, and lookups
    ''' skip an item of any other type.
    ''' </summary>
    Private _Feeds As New ArrayList
    Public Property Feeds() As ArrayList
        Get
            Return _Feeds
        End Get
        Set(value As ArrayList)
            ' Assigning builds a new list holding the same item references. Later changes to the
            ' caller's list do not alter this recipe's list, but edits to the items themselves are
            ' shared. The percentage lists are left as they were, so the caller must reset perDM
            ' to match the new count. A value of Nothing throws at value.Count.
            _Feeds = New ArrayList
            If value.Count > 0 Then
                For X As Integer = 0 To value.Count - 1
                    _Feeds.Add(value(X))
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' Indexes the feed list by position. An index outside 0 to Count-1 throws from ArrayList.
    ''' </summary>
    Default Public Property Item(ByVal x As Integer) As Object
        Get
            Return _Feeds.Item(x)
        End Get
        Set(ByVal Value As Object)
            _Feeds.Item(x) = Value
        End Set
    End Property
    ''' <summary>
    ''' Linear search by ID that returns the first matching item. It returns Nothing when the list
    ''' is empty or no item matches. Get_AFamt(String) depends on this through Me(Fd_ID).
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Fd_ID As String) As Object
        Get
            If _Feeds.Count > 0 Then
                For X As Integer = 0 To _Feeds.Count - 1
                    If TypeOf (_Feeds.Item(X)) Is clsFeed Then
                        If DirectCast(_Feeds.Item(X), clsFeed).ID = Fd_ID Then Return _Feeds.Item(X)
                    ElseIf TypeOf (_Feeds.Item(X)) Is clsComposite Then
                        If DirectCast(_Feeds.Item(X), clsComposite).ID = Fd_ID Then Return _Feeds.Item(X)
                    End If
                Next
            End If
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Dry-matter percentage of each feed, aligned by index with _Feeds. The normalizing methods
    ''' make the entries sum to 100, while AddFeeds_w_perDMs and Add_Feed can leave a different
    ''' total.
    ''' </summary>
    Private _perDM As New List(Of Single)
    Public Property perDM As List(Of Single)
        Get
            Return _perDM
        End Get
        Set(value As List(Of Single))
            ' Builds a fresh list and copies the values one by one, so later edits to the caller's
            ' list do not reach this recipe.
            _perDM = New List(Of Single)
            If value.Count > 0 Then
                For X As Integer = 0 To value.Count - 1
                    perDM.Add(value(X))
                Next
            End If
        End Set
    End Property
    Public Property perDM(ByVal x As Integer) As Single
        Get
            Return _perDM.Item(x)
        End Get
        Set(ByVal Value As Single)
            _perDM.Item(x) = Value
        End Set
    End Property
    ''' <summary>
    ''' Finds the position of the first feed whose ID matches and reads that position of _perDM, so
    ''' _perDM must be at least as long as Feeds. When no feed matches, the getter reaches the end
    ''' without a Return and VB yields 0. An empty recipe returns 0 explicitly.
    ''' </summary>
    Public Property perDM(ByVal FdID As String) As Single
        Get
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = FdID Then
                        Return _perDM.Item(X)
                    End If
                Next
            Else
                Return 0.0F
            End If
        End Get
        Set(ByVal Value As Single)
            ' Updates only the first matching position. An unknown ID changes nothing and raises
            ' no error.
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = FdID Then
                        _perDM.Item(X) = Value
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' As-fed percentage of each feed, aligned with _Feeds. ReDefine_perAF_from_perDM replaces it
    ''' wholesale. The add, remove and move methods leave it alone, so its length and order can
    ''' drift from Feeds until that rebuild.
    ''' </summary>
    Private _perAsFed As New List(Of Single)
    Public Property perAsFed As List(Of Single)
        Get
            Return _perAsFed
        End Get
        Set(value As List(Of Single))
            _perAsFed = New List(Of Single)
            If value.Count > 0 Then
                For X As Integer = 0 To value.Count - 1
                    _perAsFed.Add(value(X))
                Next
            End If
        End Set
    End Property
    Public Property perAsFed(ByVal x As Integer) As Single
        Get
            Return _perAsFed.Item(x)
        End Get
        Set(ByVal Value As Single)
            _perAsFed.Item(x) = Value
        End Set
    End Property
    ''' <summary>
    ''' Same lookup rule as perDM(String): the first matching ID wins, and the result is 0 when the
    ''' ID is not found or the recipe is empty.
    ''' </summary>
    Public Property perAsFed(ByVal FdID As String) As Single
        Get
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = FdID Then
                        Return _perAsFed.Item(X)
                    End If
                Next
            Else
                Return 0.0F
            End If
        End Get
        Set(ByVal Value As Single)
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = FdID Then
                        _perAsFed.Item(X) = Value
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' Per-feed record identifiers aligned with _Feeds. Within this class only the setters and the
    ''' copy constructor fill it, so it stays empty after the other constructors.
    ''' </summary>
    Private _RecipeFeedID As New List(Of Long)
    Public Property RecipeFeedID As List(Of Long)
        Get
            Return _RecipeFeedID
        End Get
        Set(value As List(Of Long))
            _RecipeFeedID = New List(Of Long)
            If value.Count > 0 Then
                For X As Integer = 0 To value.Count - 1
                    RecipeFeedID.Add(value(X))
                Next
            End If
        End Set
    End Property
    Public Property RecipeFeedID(ByVal x As Integer) As Long
        Get
            Return _RecipeFeedID.Item(x)
        End Get
        Set(ByVal Value As Long)
            _RecipeFeedID.Item(x) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the identifier at the first position whose feed ID matches, and 0 when nothing
    ''' matches or the recipe is empty.
    ''' </summary>
    Public Property RecipeFeedID(ByVal FdID As String) As Long
        Get
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = FdID Then
                        Return _RecipeFeedID.Item(X)
                    End If
                Next
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Long)
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = FdID Then
                        _RecipeFeedID.Item(X) = Value
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' Discounted NEm concentration from the previous dynamic build of each feed. The dynamic
    ''' branches of the build methods read it and then overwrite it, so each build starts from the
    ''' last result.
    ''' </summary>
    Private _PrevL1NEmDiscConc As New List(Of Single)
    Public Property PrevL1NEmDiscConc As List(Of Single)
        Get
            Return _PrevL1NEmDiscConc
        End Get
        Set(value As List(Of Single))
            _PrevL1NEmDiscConc = New List(Of Single)
            If value.Count > 0 Then
                For X As Integer = 0 To value.Count - 1
                    _PrevL1NEmDiscConc.Add(value(X))
                Next
            End If
        End Set
    End Property
    Public Property PrevL1NEmDiscConc(ByVal x As Integer) As Single
        Get
            Return _PrevL1NEmDiscConc.Item(x)
        End Get
        Set(ByVal Value As Single)
            _PrevL1NEmDiscConc.Item(x) = Value
        End Set
    End Property
    Public Property PrevL1NEmDiscConc(ByVal FdID As String) As Single
        Get
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = FdID Then
                        Return _PrevL1NEmDiscConc.Item(X)
                    End If
                Next
            Else
                Return 0.0F
            End If
        End Get
        Set(ByVal Value As Single)
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = FdID Then
                        _PrevL1NEmDiscConc.Item(X) = Value
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' Sets every position to one value, for example to start dynamic builds from a known point. It
    ''' only overwrites existing entries, so the list must already hold at least Feeds.Count items
    ''' or the indexer throws.
    ''' </summary>
    Public Sub SetAllPrevL1NEmDiscConc(value As Single)
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                _PrevL1NEmDiscConc(X) = value
            Next
        End If
    End Sub
    Private _Formulator As String
    Public Property Formulator() As String
        Get
            Return _Formulator
        End Get
        Set(ByVal Value As String)
            _Formulator = Value
        End Set
    End Property
    Private _DateFormulated As Date
    ''' <summary>
    ''' Backed by a Date but exposed as String. VB converts implicitly in both directions, so the
    ''' assigned text must parse as a date in the current culture or the setter throws.
    ''' </summary>
    Public Property DateFormulated() As String
        Get
            Return _DateFormulated
        End Get
        Set(ByVal Value As String)
            _DateFormulated = Value
        End Set
    End Property
    Private _DateLastEdited As Date
    Public Property DateLastEdited() As String
        Get
            Return _DateLastEdited
        End Get
        Set(ByVal Value As String)
            _DateLastEdited = Value
        End Set
    End Property
    Private _Notes As String
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal Value As String)
            _Notes = Value
        End Set
    End Property
    Private _RecipeIndex As Integer
    Public Property RecipeIndex() As Integer
        Get
            Return _RecipeIndex
        End Get
        Set(ByVal Value As Integer)
            _RecipeIndex = Value
        End Set
    End Property
''' <summary>
''' This dry-matter value and the nutrient fields below are written only by the build methods. They
''' reflect the feed mix as it was at the last build.
''' </summary>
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
Private _Conc As Single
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

Private _ADIP As Single
Public ReadOnly Property ADIP As Single
    Get
        Return _ADIP
    End Get
End Property
Private _NDIP As Single
Public ReadOnly Property NDIP As Single
    Get
        Return _NDIP
    End Get
End Property
Private _NFC As Single
Public ReadOnly Property NFC As Single
    Get
        Return _NFC
    End Get
End Property
Private _NDF As Single
Public ReadOnly Property NDF As Single
    Get
        Return _NDF
    End Get
End Property
Private _Lignin As Single
Public ReadOnly Property Lignin As Single
    Get
        Return _Lignin
    End Get
End Property
Private _Ash As Single
Public ReadOnly Property Ash As Single
    Get
        Return _Ash
    End Get
End Property

Private _TFA_EE As Single
Public ReadOnly Property TFA_EE As Single
    Get
        Return _TFA_EE
    End Get
End Property
Private _TFA_DM As Single
Public ReadOnly Property TFA_DM As Single
    Get
        Return _TFA_DM
    End Get
End Property
Private _C12_0 As Single
Public ReadOnly Property C12_0 As Single
    Get
        Return _C12_0
    End Get
End Property
Private _C14_0 As Single
Public ReadOnly Property C14_0 As Single
    Get
        Return _C14_0
    End Get
End Property
Private _C16_0 As Single
Public ReadOnly Property C16_0 As Single
    Get
        Return _C16_0
    End Get
End Property
Private _C16_1 As Single
Public ReadOnly Property C16_1 As Single
    Get
        Return _C16_1
    End Get
End Property
Private _C18_0 As Single
Public ReadOnly Property C18_0 As Single
    Get
        Return _C18_0
    End Get
End Property
Private _C18_1_Trans As Single
Public ReadOnly Property C18_1_Trans As Single
    Get
        Return _C18_1_Trans
    End Get
End Property
Private _C18_1_Cis As Single
Public ReadOnly Property C18_1_Cis As Single
    Get
        Return _C18_1_Cis
    End Get
End Property
Private _C18_2 As Single
Public ReadOnly Property C18_2 As Single
    Get
        Return _C18_2
    End Get
End Property
Private _C18_3 As Single
Public ReadOnly Property C18_3 As Single
    Get
        Return _C18_3
    End Get
End Property
Private _OtherLipid As Single
Public ReadOnly Property OtherLipid As Single
    Get
        Return _OtherLipid
    End Get
End Property

Private _Prot_A_ID As Single
Public ReadOnly Property Prot_A_ID As Single
    Get
        Return _Prot_A_ID
    End Get
End Property
Private _Prot_B1_ID As Single
Public ReadOnly Property Prot_B1_ID As Single
    Get
        Return _Prot_B1_ID
    End Get
End Property
Private _Prot_B2_ID As Single
Public ReadOnly Property Prot_B2_ID As Single
    Get
        Return _Prot_B2_ID
    End Get
End Property

Private _Inputted_TDN As Single
Public ReadOnly Property Inputted_TDN As Single
    Get
        Return _Inputted_TDN
    End Get
End Property
Private _Inputted_NEm As Single
Public ReadOnly Property Inputted_NEm As Single
    Get
        Return _Inputted_NEm
    End Get
End Property
Private _Inputted_NEg As Single
Public ReadOnly Property Inputted_NEg As Single
    Get
        Return _Inputted_NEg
    End Get
End Property

Dim _TDN As Single
Dim _L1_per_TDN_1X As Single
Public ReadOnly Property L1_per_TDN_1X As Single
    Get
        Return _L1_per_TDN_1X
    End Get
End Property
Private _L1_MEng_1X_Conc As Single
Public ReadOnly Property L1_MEng_1X_Conc As Single
    Get
        Return _L1_MEng_1X_Conc
    End Get
End Property
Private _L1_NEm_1X_Conc As Single
Public ReadOnly Property L1_NEm_1X_Conc As Single
    Get
        Return _L1_NEm_1X_Conc
    End Get
End Property
Private _L1_NEg_1X_Conc As Single
Public ReadOnly Property L1_NEg_1X_Conc As Single
    Get
        Return _L1_NEg_1X_Conc
    End Get
End Property

''' <summary>
''' Discounted L1 results are written only when a build runs with DynamicLevel1Values or AllValues.
''' A StaticLibraryValues build leaves them at their previous values.
''' </summary>
Private _L1_per_TDN_Disc As Single
Public ReadOnly Property L1_per_TDN_Disc As Single
    Get
        Return _L1_per_TDN_Disc
    End Get
End Property
Private _L1_MEng_Disc_Conc As Single
Public ReadOnly Property L1_MEng_Disc_Conc As Single
    Get
        Return _L1_MEng_Disc_Conc
    End Get
End Property
Private _L1_NEm_Disc_Conc As Single
Public ReadOnly Property L1_NEm_Disc_Conc As Single
    Get
        Return _L1_NEm_Disc_Conc
    End Get
End Property
Private _L1_NEg_Disc_Conc As Single
Public ReadOnly Property L1_NEg_Disc_Conc As Single
    Get
        Return _L1_NEg_Disc_Conc
    End Get
End Property


    ''' <summary>
    ''' Returns the ID of the item at position x, or one of two sentinel texts. One is returned when
    ''' x is past the end. The other is returned when Feeds is Nothing or the item is neither
    ''' clsFeed nor clsComposite. Callers comparing against a real ID get no match in these cases
    ''' instead of an exception. A negative x is not caught and throws from ArrayList.
    ''' </summary>
    Public ReadOnly Property FeedID(ByVal x As Integer) As String
        Get
            If IsNothing(Feeds) = False Then
                If x <= Feeds.Count - 1 Then
                    If TypeOf (Feeds(x)) Is clsFeed Then
                        Return DirectCast(Feeds(x), clsFeed).ID
                    ElseIf TypeOf (Feeds(x)) Is clsComposite Then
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
    ''' Returns -1 only when the list is Nothing. An empty recipe returns 0.
    ''' </summary>
    Public ReadOnly Property NumFeeds As Integer
        Get
            If IsNothing(_Feeds) = False Then
                Return _Feeds.Count
            Else
                Return -1
            End If
        End Get
    End Property
    ''' <summary>
    ''' True when any item's ID equals Fd_ID. It goes through FeedID, so the sentinel texts never
    ''' match an ordinary ID. An empty recipe gives False.
    ''' </summary>
    Public ReadOnly Property FeedPresent(ByVal Fd_ID As String) As Boolean
        Get
            If Not _Feeds Is Nothing Then
                If _Feeds.Count > 0 Then
                    For X As Integer = 0 To _Feeds.Count - 1
                        If FeedID(X) = Fd_ID Then Return True
                    Next
                    Return False
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Any item that is not a clsFeed counts as composite, including Nothing. On an empty recipe
    ''' the getter reaches the end without a Return and gives False. A position past the end throws.
    ''' </summary>
    Public ReadOnly Property IsComposite(ByVal x As Integer) As Boolean
        Get
            If Feeds.Count > 0 Then
                If TypeOf (Feeds.Item(x)) Is clsFeed Then
                    Return False
                Else
                    Return True
                End If
            Else

            End If
        End Get
    End Property
    ''' <summary>
    ''' Checks only the first item with the ID. It returns False when the ID is absent, by reaching
    ''' the end of the getter.
    ''' </summary>
    Public ReadOnly Property IsComposite(ByVal Fd_ID As String) As Boolean
        Get
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = Fd_ID Then
                        If TypeOf (Feeds.Item(X)) Is clsFeed Then
                            Return False
                        Else
                            Return True
                        End If
                    End If
                Next
            End If
        End Get
    End Property
    ''' <summary>
    ''' Position of the first item with the ID, or -1. MoveFeedUp, MoveFeedDown, RemoveFeed callers
    ''' and Cost(String) test for -1 before using it, but ChangeFeedIndex uses the result directly.
    ''' </summary>
    Public ReadOnly Property GetFeedIndex(ByVal FdID As String) As Integer
        Get
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If FeedID(X) = FdID Then
                        Return X
                    End If
                Next
                Return -1
            Else
                Return -1
            End If
        End Get
    End Property
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Starts an empty recipe with both dates set to the current time. The per-feed lists begin
    ''' empty through their field initializers.
    ''' </summary>
    Public Sub New(ByVal recipeName As String, Optional Formulator As String = "")
        _Name = recipeName
        _Formulator = Formulator
        _DateFormulated = Now
        _DateLastEdited = Now
        _Notes = ""
    End Sub
    ''' <summary>
    ''' Copies the item references from Feeds, turns DMamts into percentages, and then derives
    ''' as-fed percentages. This order is required because ReDefine_perAF_from_perDM reads _perDM.
    ''' DMamts must have one entry per feed, otherwise Set_perDMs ignores it and both percentage
    ''' lists stay empty. The record ID and previous NEm lists start empty.
    ''' </summary>
    Public Sub New(ByVal recipeName As String, ByVal Feeds As ArrayList, ByVal DMamts As List(Of Single), Optional Formulator As String = "")
        _Name = recipeName
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                _Feeds.Add(Feeds.Item(X))
            Next
        End If
        Define_with_DM_Amounts(DMamts)
        ReDefine_perAF_from_perDM()

        _Formulator = Formulator
        _DateFormulated = Now
        _DateLastEdited = Now
        _Notes = ""
    End Sub
    ''' <summary>
    ''' Each feed is copied through its clsFeed or clsComposite copy constructor and the per-feed lists are copied
    ''' value by value, so edits to the new recipe's lists do not reach the old recipe. Both dates
    ''' are reset to now. Formulator and Notes are copied. The name is newName, which is empty when
    ''' omitted.
    ''' </summary>
    Public Sub New(existingRecipe As clsRecipe, Optional newName As String = "")
        Dim ER As clsRecipe
        ER = existingRecipe

        _Name = newName

        ' perDM is read without a length check for every feed, so the source must have one
        ' dry-matter share per feed. The other three lists are copied only as far as they reach,
        ' because methods such as Add_Feed do not grow them.
        If ER.Feeds.Count > 0 Then
            For X As Integer = 0 To ER.Feeds.Count - 1
                If TypeOf (ER(X)) Is clsComposite Then
                    _Feeds.Add(New clsComposite(DirectCast(ER(X), clsComposite)))
                Else
                    _Feeds.Add(New clsFeed(DirectCast(ER(X), clsFeed)))
                End If
                _perDM.Add(ER.perDM(X))
                If X < ER.perAsFed.Count Then _perAsFed.Add(ER.perAsFed(X))
                If X < ER.RecipeFeedID.Count Then _RecipeFeedID.Add(ER.RecipeFeedID(X))
                If X < ER.PrevL1NEmDiscConc.Count Then _PrevL1NEmDiscConc.Add(ER.PrevL1NEmDiscConc(X))
            Next
        End If

        _Formulator = ER.Formulator
        _DateFormulated = Now
        _DateLastEdited = Now
        _Notes = ER.Notes

        ' Clears only the local reference. The recipe passed in is unaffected.
        ER = Nothing
    End Sub

    ''' <summary>
    ''' Splits the ID at each hyphen and returns the second part, so an ID of Corn-Lib-12 gives Lib.
    ''' An ID with fewer than one hyphen throws IndexOutOfRangeException, and this includes the
    ''' sentinel texts from FeedID. A hyphen inside the name shifts every later part.
    ''' </summary>
    Public Function GetSource(ByVal x As Integer) As String
        Dim Fd_ID As String = FeedID(x)
        Dim FdID() As Char = {"-"c}
        Dim parts() As String = Fd_ID.Split(FdID)
        Dim y As String = parts(1)
        Return y
    End Function
    ''' <summary>
    ''' Third hyphen-separated part of the ID, for example 12 for Corn-Lib-12. It needs at least two
    ''' hyphens or the array access throws.
    ''' </summary>
    Public Function GetSourceID(ByVal x As Integer) As String
        Dim Fd_ID As String = FeedID(x)
        Dim FdID() As Char = {"-"c}
        Dim parts() As String = Fd_ID.Split(FdID)
        Dim y As String = parts(2)
        Return y
    End Function
    ''' <summary>
    ''' First hyphen-separated part of the ID, for example Corn for Corn-Lib-12. Split always
    ''' returns at least one part, so this never fails on the split itself.
    ''' </summary>
    Public Function GetFeedName(ByVal x As Integer) As String
        Dim Fd_ID As String = FeedID(x)
        Dim FdID() As Char = {"-"c}
        Dim parts() As String = Fd_ID.Split(FdID)
        Dim y As String = parts(0)
        Return y
    End Function
    ''' <summary>
    ''' Gives the same result as FeedPresent, but tests the two item types directly instead of going
    ''' through FeedID.
    ''' </summary>
    Public Function ContainsFeed(ByVal Fd_ID As String) As Boolean
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                If TypeOf (Feeds(X)) Is clsFeed Then
                    If DirectCast(Feeds(X), clsFeed).ID = Fd_ID Then Return True
                ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                    If DirectCast(Feeds(X), clsComposite).ID = Fd_ID Then Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Reads a FeedID member from each item through late binding. Every item must expose such a
    ''' member, or VB throws MissingMemberException at run time. It returns True on the first item
    ''' whose value equals FLFd_ID.
    ''' </summary>
    Public Function ContainsFLFeedID(ByVal FLFd_ID As String) As Boolean
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                If _Feeds(X).FeedID = FLFd_ID Then Return True
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Searches composites depth first. Each top-level composite is compared by ID and, if it does
    ''' not match, its own Feeds are searched by a recursive call with ParentComp set. Plain feeds
    ''' are never compared, so a clsFeed carrying the same ID gives False. The two branches do the
    ''' same work on either the recipe's list or the parent composite's list.
    ''' </summary>
    Public Function Composite_Present(ByVal CompID As String, Optional ParentComp As clsComposite = Nothing) As Boolean
        If ParentComp Is Nothing Then
            If Feeds.Count > 0 Then
                For X As Integer = 0 To Feeds.Count - 1
                    If TypeOf (Feeds(X)) Is clsComposite Then
                        If DirectCast(Feeds(X), clsComposite).ID = CompID Then
                            Return True
                        Else
                            If Composite_Present(CompID, DirectCast(Feeds(X), clsComposite)) Then Return True
                        End If
                    End If
                Next
            End If
        Else
            If ParentComp.Feeds.Count > 0 Then
                For X As Integer = 0 To ParentComp.Feeds.Count - 1
                    If TypeOf (ParentComp(X)) Is clsComposite Then
                        If DirectCast(ParentComp(X), clsComposite).ID = CompID Then
                            Return True
                        Else
                            If Composite_Present(CompID, DirectCast(ParentComp(X), clsComposite)) Then Return True
                        End If
                    End If
                Next
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Adds "ME" for a top-level composite whose own ID equals CompID. Adds the ID of each other
    ''' top-level composite whose FeedInUse reports CompID. An empty list means no top-level
    ''' composite is or contains it, as far as FeedInUse looks.
    ''' </summary>
    Public Function ContainsComposite(ByVal CompID As String) As List(Of String)
        Dim lstComposites As New List(Of String)
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                If TypeOf (Feeds(X)) Is clsComposite Then
                    If DirectCast(Feeds(X), clsComposite).ID = CompID Then
                        lstComposites.Add("ME")
                    ElseIf DirectCast(Feeds(X), clsComposite).FeedInUse(CompID) = True Then
                        lstComposites.Add(DirectCast(Feeds(X), clsComposite).ID)
                    End If
                End If
            Next
        End If
        Return lstComposites
    End Function
    ''' <summary>
    ''' Appends the item with a dry-matter share of 0. Only _Feeds and _perDM grow, so perAsFed and
    ''' the other lists stay one entry short until they are rebuilt.
    ''' </summary>
    Public Sub Add_Feed(ByVal newFd As Object)
        _Feeds.Add(newFd)
        _perDM.Add(0.0F)
    End Sub
    ''' <summary>
    ''' Appends with the given share and does not rescale the others, so perDMTotal can move away
    ''' from 100.
    ''' </summary>
    Public Sub Add_Feed(ByVal newFd As Object, ByVal perDM As Single)
        _Feeds.Add(newFd)
        _perDM.Add(perDM)
    End Sub

    ''' <summary>
    ''' Replaces the dry-matter list only when DMper has exactly one entry per feed. Any other
    ''' length returns without change or error, leaving the old percentages in place.
    ''' </summary>
    Public Sub Set_perDMs(DMper As List(Of Single))
        If DMper.Count <> Feeds.Count Then Return
        _perDM = New List(Of Single)
        If DMper.Count > 0 Then
            For X As Integer = 0 To DMper.Count - 1
                _perDM.Add(DMper(X))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Normalizes dry-matter amounts into percentages of their total and returns that total. For
    ''' example, amounts 30 and 10 total 40 and give 75 and 25. When the total is 0 or less, every
    ''' percentage is 0 rather than dividing by zero. The result is stored only if the count matches
    ''' Feeds, as Set_perDMs requires.
    ''' </summary>
    Public Function Define_with_DM_Amounts(ByVal kg_DMs As List(Of Single)) As Single
        Dim DMper As New List(Of Single)
        Dim X As Integer
        Dim TotalDMamts As Single = 0.0F
        If kg_DMs.Count > 0 Then
            For X = 0 To kg_DMs.Count - 1
                TotalDMamts += kg_DMs(X)
            Next
        End If
        For Y As Integer = 0 To kg_DMs.Count - 1
            If TotalDMamts > 0.0F Then
                DMper.Add(kg_DMs(Y) / TotalDMamts * 100.0F)
            Else
                DMper.Add(0.0F)
            End If
        Next
        Set_perDMs(DMper)
        Return TotalDMamts
    End Function
    ''' <summary>
    ''' Turns each dry-matter share into an as-fed amount through Get_AFamt, stores each as a
    ''' percentage of the summed as-fed amounts, and returns that sum. With perDM 50 and 50 at DM 90
    ''' and 30, DM amounts of 50 and 50 become 55.6 and 166.7 as fed, totalling 222.2, so perAsFed
    ''' becomes 25 and 75. TotalDMFed scales every amount equally, so it changes only the returned
    ''' sum; 0 or less means 100.
    ''' </summary>
    Public Function ReDefine_perAF_from_perDM(Optional TotalDMFed As Single = 0.0F) As Single
        Dim AFamt As Single
        Dim Afs As New List(Of Single)
        Dim TotAFs As Single = 0.0F

        If TotalDMFed <= 0.0F Then TotalDMFed = 100.0F

        If _perDM.Count > 0 Then
            For X As Integer = 0 To _perDM.Count - 1
                AFamt = Get_AFamt(X, TotalDMFed)
                Afs.Add(AFamt)
                TotAFs += AFamt
            Next
        End If

        ' Rebuilt from scratch so its length follows _perDM, even if it was shorter or longer
        ' before.
        _perAsFed = New List(Of Single)

        For X As Integer = 0 To _perDM.Count - 1
            If TotAFs > 0.0F Then
                _perAsFed.Add(Afs(X) / TotAFs * 100.0F)
            Else
                _perAsFed.Add(0.0F)
            End If
        Next

        Return TotAFs
    End Function


    ''' <summary>
    ''' Calculates and updates the dry matter percents from the as fed percents and returns the total dry matter.
    ''' </summary>
    ''' <param name="TotalAsFed">The total as fed for the recipe.</param>
    ''' <returns>Single value of the recipe's total dry matter amount.</returns>
    Public Function ReDefine_perDM_from_perAF(Optional TotalAsFed As Single = 0.0F) As Single
        Dim dmamt As Single
        Dim dms As New List(Of Single)
        Dim TotDMs As Single = 0.0F
        Dim AFD As Single
        Dim DM_Ratio As Single
        If TotalAsFed <= 0.0F Then TotalAsFed = 100.0F
        If _perAsFed.Count > 0 Then
            For X As Integer = 0 To _perAsFed.Count - 1
                ' AFD is the share times the total without dividing by 100. With perAsFed 25 and
                ' 75 at DM 90 and 30 and the default total of 100, the amounts are 2250 and 2250,
                ' the returned sum is 4500, and perDM becomes 50 and 50. Feeds must have at least
                ' as many items as _perAsFed.
                AFD = _perAsFed.Item(X) * TotalAsFed
                If TypeOf (Feeds(X)) Is clsFeed Then
                    DM_Ratio = DirectCast(Feeds(X), clsFeed).DM / 100.0F
                ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                    DM_Ratio = DirectCast(Feeds(X), clsComposite).DM / 100.0F
                End If
                dmamt = AFD * DM_Ratio
                dms.Add(dmamt)
                TotDMs = TotDMs + dmamt
            Next
        End If

        _perDM = New List(Of Single)

        ' A summed amount of 0 or less, as when every as-fed share or every DM is 0, gives
        ' all-zero shares instead of dividing by zero.
        For X As Integer = 0 To _perAsFed.Count - 1
            If TotDMs > 0.0F Then
                _perDM.Add(dms(X) / TotDMs * 100.0F)
            Else
                _perDM.Add(0.0F)
            End If
        Next
        Return TotDMs
    End Function
    ''' <summary>
    ''' Converts each as-fed amount to dry matter and hands the list to Define_with_DM_Amounts,
    ''' whose total is returned. A plain feed uses its DM fraction, so 100 as fed at DM 88 becomes
    ''' 88. A composite uses its own Get_DM_Amt. kg_AFs is read by position against Feeds, so it
    ''' must not be longer than Feeds. If it is shorter, Set_perDMs ignores the result.
    ''' </summary>
    Public Function Define_with_AF_Amounts(ByVal kg_AFs As List(Of Single)) As Single
        Dim dmRatio As Single
        Dim Dms As New List(Of Single)
        Dim TotDMs As Single = 0.0F

        For X As Integer = 0 To kg_AFs.Count - 1
            'Me is a feed not a Composite
            If TypeOf (Feeds(X)) Is clsFeed Then
                dmRatio = DirectCast(Feeds(X), clsFeed).DM / 100.0F
                Dms.Add(kg_AFs.Item(X) * dmRatio)
                TotDMs = TotDMs + (kg_AFs.Item(X) * dmRatio)
            ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                'me is a composite
                'convert amount
                Dim Amt As Single
                Amt = DirectCast(Feeds(X), clsComposite).Get_DM_Amt(kg_AFs.Item(X))
                Dms.Add(Amt)
                TotDMs = TotDMs + Amt
            End If
        Next

        Return Define_with_DM_Amounts(Dms)
    End Function
    ''' <summary>
    ''' Rebuilds every feed's current dry-matter amount from curTotalDMFed, swaps in new_DMamt for
    ''' the feed with Fd_ID, and renormalizes. With perDM 75 and 25 and a total of 40, the amounts
    ''' are 30 and 10. Setting the second to 30 gives 30 and 30, so perDM becomes 50 and 50 and 60
    ''' is returned. With curTotalDMFed of 0, the edited feed ends up with 100 percent.
    ''' </summary>
    Public Function Edit_DM_Amount(ByVal Fd_ID As String, ByVal new_DMamt As Single, ByVal curTotalDMFed As Single) As Single
        Dim x As Integer
        Dim dms As New List(Of Single)
        If Feeds.Count > 0 Then
            For X = 0 To Feeds.Count - 1
                If Not FeedID(X) = Fd_ID Then
                    dms.Add(Get_DMamt(X, curTotalDMFed))
                Else
                    dms.Add(new_DMamt)
                End If
            Next
        End If
        Return Define_with_DM_Amounts(dms)
    End Function

    ''' <summary>
    ''' Works like Edit_DM_Amount, but the new amount is as fed. It is converted to dry matter
    ''' first, by the plain feed's DM fraction or by the composite's Get_DM_Amt. The other feeds
    ''' keep their current dry-matter amounts at curTotalDMFed.
    ''' </summary>
    Public Function Edit_AF_Amount(Fd_ID As String, ByVal new_AFamt As Single, ByVal curTotalDMFed As Single) As Single
        Dim X As Integer
        Dim DMamt As Single
        Dim dms As New List(Of Single)
        Dim dmRatio As Single
        If Feeds.Count > 0 Then
            For X = 0 To Feeds.Count - 1
                If FeedID(X) <> Fd_ID Then
                    dms.Add(Get_DMamt(X, curTotalDMFed))
                Else
                    'Me is a feed not a Composite
                    If TypeOf (Feeds(X)) Is clsFeed Then
                        dmRatio = DirectCast(Feeds(X), clsFeed).DM / 100.0F
                        DMamt = new_AFamt * dmRatio
                        dms.Add(DMamt)
                    ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                        'me is a composite
                        'convert amount
                        DMamt = DirectCast(Feeds(X), clsComposite).Get_DM_Amt(new_AFamt)
                        dms.Add(DMamt)
                    End If
                End If
            Next
        End If
        Return Define_with_DM_Amounts(dms)
    End Function
    ''' <param name="Fds">ArrayList of clsFeed/clsComposite items to be added to Recipe</param>
    Public Sub AddFeeds_w_perDMs(ByVal Fds As ArrayList, ByVal perDMs As List(Of Single), Optional ByVal Index As Integer = -1)
        Dim Fd_Index As Integer = -1
        Dim Inserted As Integer = 0
        ' An incoming item whose ID is already in the recipe adds its percentage to the existing
        ' entry instead of appearing twice. New items are appended, or inserted from Index onward
        ' in their incoming order. Percentages are not renormalized and perAsFed is not touched.
        ' For example, A 60 and B 40 plus incoming B 10 and C 20 gives A 60, B 50, C 20, totalling
        ' 130. perDMs needs an entry for each item in Fds.
        If Fds.Count > 0 Then
            If Index < 0 Then
                For X As Integer = 0 To Fds.Count - 1
                    If TypeOf (Fds.Item(X)) Is clsFeed Then
                        If ContainsFeed(DirectCast(Fds.Item(X), clsFeed).ID) Then
                            Fd_Index = GetFeedIndex(DirectCast(Fds.Item(X), clsFeed).ID)
                            _perDM.Item(Fd_Index) += perDMs(X)
                        Else
                            _Feeds.Add(Fds.Item(X))
                            _perDM.Add(perDMs(X))
                        End If
                    ElseIf TypeOf (Fds.Item(X)) Is clsComposite Then
                        If ContainsFeed(DirectCast(Fds.Item(X), clsComposite).ID) Then
                            Fd_Index = GetFeedIndex(DirectCast(Fds.Item(X), clsComposite).ID)
                            _perDM.Item(Fd_Index) += perDMs(X)
                        Else
                            _Feeds.Add(Fds.Item(X))
                            _perDM.Add(perDMs(X))
                        End If
                    End If
                Next
            Else
                For X As Integer = 0 To Fds.Count - 1
                    If TypeOf (Fds.Item(X)) Is clsFeed Then
                        If ContainsFeed(DirectCast(Fds.Item(X), clsFeed).ID) Then
                            Fd_Index = GetFeedIndex(DirectCast(Fds.Item(X), clsFeed).ID)
                            _perDM.Item(Fd_Index) += perDMs(X)
                        Else
                            ' Inserting at Index plus Inserted keeps the incoming order. With
                            ' Index 1 and new items C then D, C goes to position 1 and D to
                            ' position 2. Merged duplicates do not advance Inserted.
                            _Feeds.Insert(Index + Inserted, Fds.Item(X))
                            _perDM.Insert(Index + Inserted, perDMs(X))
                            Inserted += 1
                        End If
                    ElseIf TypeOf (Fds.Item(X)) Is clsComposite Then
                        If ContainsFeed(DirectCast(Fds.Item(X), clsComposite).ID) Then
                            Fd_Index = GetFeedIndex(DirectCast(Fds.Item(X), clsComposite).ID)
                            _perDM.Item(Fd_Index) += perDMs(X)
                        Else
                            _Feeds.Insert(Index + Inserted, Fds.Item(X))
                            _perDM.Insert(Index + Inserted, perDMs(X))
                            Inserted += 1
                        End If
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Drops the item and its dry-matter share, then rescales the remaining shares to sum to 100.
    ''' For example, 50, 30 and 20 with the first removed leaves 30 and 20, totalling 50, which
    ''' become 60 and 40. Only _Feeds and _perDM shrink, so perAsFed, RecipeFeedID and
    ''' PrevL1NEmDiscConc keep the removed position until rebuilt. If every remaining share is 0,
    ''' they stay 0.
    ''' </summary>
    Public Sub RemoveFeed(ByVal x As Integer)
        _Feeds.RemoveAt(x)
        _perDM.RemoveAt(x)

        'Adjust percents
        Dim TotDMamt As Single = 0.0F
        Dim Percents As New List(Of Single)
        If Feeds.Count > 0 Then
            For Index As Integer = 0 To Feeds.Count - 1
                TotDMamt += perDM(Index)
            Next
        End If
        If Feeds.Count > 0 Then
            For Index As Integer = 0 To Feeds.Count - 1
                If TotDMamt > 0 Then
                    Percents.Add(perDM(Index) / TotDMamt * 100)
                Else
                    Percents.Add(0)
                End If
            Next
        End If
        Set_perDMs(Percents)
    End Sub
    ''' <summary>
    ''' Removes the first item with the ID. An unknown ID does nothing.
    ''' </summary>
    Public Sub RemoveFeed(ByVal FdID As String)
        Dim Fd_Index As Integer = -1
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                If FeedID(X) = FdID Then
                    Fd_Index = X
                    Exit For
                End If
            Next
        End If
        If Not Fd_Index < 0 Then RemoveFeed(Fd_Index)
    End Sub


    ''' <summary>
    ''' Replaces the feed list with the given item references and sets percentages from DMamts. The
    ''' old _perDM is discarded first, so a DMamts of the wrong length leaves the recipe with an
    ''' empty dry-matter list.
    ''' </summary>
    Public Sub Redefine(ByVal Feeds As ArrayList, ByVal DMamts As List(Of Single))
        _Feeds = New ArrayList
        _perDM = New List(Of Single)
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                _Feeds.Add(Feeds.Item(X))
            Next
        End If
        Compute_perDMs(DMamts)
    End Sub

    ''' <summary>
    ''' Uses the same normalizing as Define_with_DM_Amounts: each amount divided by the total, times
    ''' 100, all zero when the total is 0 or less. The result is stored only when the count matches
    ''' Feeds.
    ''' </summary>
    Public Function Compute_perDMs(ByVal kg_DMs As List(Of Single)) As Single
        Dim DMper As New List(Of Single)
        Dim X As Integer
        Dim TotalDMamts As Single = 0.0F
        If kg_DMs.Count > 0 Then
            For X = 0 To kg_DMs.Count - 1
                TotalDMamts += kg_DMs(X)
            Next
        End If
        For Y As Integer = 0 To kg_DMs.Count - 1
            If TotalDMamts > 0.0F Then
                DMper.Add(kg_DMs(Y) / TotalDMamts * 100.0F)
            Else
                DMper.Add(0.0F)
            End If
        Next
        Set_perDMs(DMper)
        Return TotalDMamts
    End Function
    ''' <summary>
    ''' Converts as-fed amounts to dry matter by each item's DM fraction, composites included,
    ''' whereas Define_with_AF_Amounts asks a composite for Get_DM_Amt. For example, 100 and 50 at
    ''' DM 90 and 30 give 90 and 15, so perDM becomes 85.7 and 14.3 and 105 is returned.
    ''' </summary>
    Public Function Compute_perDMs_from_AFs(ByVal kg_AFs As List(Of Single)) As Single
        Dim dms As New List(Of Single)
        Dim x As Integer
        Dim dmRatio As Single
        Dim TotDMs As Single = 0.0F

        For X = 0 To kg_AFs.Count - 1
            'Me is a feed not a Composite
            If TypeOf (Feeds(X)) Is clsFeed Then
                dmRatio = DirectCast(Feeds(X), clsFeed).DM / 100.0F
            ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                dmRatio = DirectCast(Feeds(X), clsComposite).DM / 100.0F
            End If
            dms.Add(kg_AFs.Item(X) * dmRatio)
            TotDMs += kg_AFs.Item(X) * dmRatio
        Next

        Compute_perDMs(dms)
        Return TotDMs
    End Function
    ''' <summary>
    ''' Converts a share of the total into an amount: 25 percent of 20 gives 5.
    ''' </summary>
    Public Function Get_DMamt(ByVal x As Integer, ByVal TotalDMFed As Single) As Single
        Return perDM(x) / 100.0F * TotalDMFed
    End Function
    ''' <summary>
    ''' Uses perDM(String), so an unknown ID gives 0.
    ''' </summary>
    Public Function Get_DMamt(ByVal Fd_ID As String, ByVal TotalDMFed As Single) As Single
        Return perDM(Fd_ID) / 100.0F * TotalDMFed
    End Function
    ''' <summary>
    ''' A plain feed divides its dry-matter amount by its DM fraction, so 5 of dry matter at DM 25
    ''' is 20 as fed. A DM of 0 makes this a Single division by zero, which yields infinity or NaN
    ''' rather than an exception. A composite converts through its own Get_AF_Amt. An item of
    ''' neither type returns 0.
    ''' </summary>
    Public Function Get_AFamt(ByVal x As Integer, ByVal TotalDMFed As Single) As Single
        Dim DMamt As Single = Get_DMamt(x, TotalDMFed)
        Dim dmRatio As Single
        Dim AFamt As Single
        'Me is a feed not a Composite
        If TypeOf (Feeds(x)) Is clsFeed Then
            dmRatio = DirectCast(Feeds(x), clsFeed).DM / 100.0F
            AFamt = DMamt / dmRatio
        ElseIf TypeOf (Feeds(x)) Is clsComposite Then
            'me is a composite
            'convert amount
            AFamt = DirectCast(Feeds(x), clsComposite).Get_AF_Amt(DMamt)
        End If
        Return AFamt
    End Function
    ''' <summary>
    ''' Looks the item up through the string indexer on each test. An unknown ID gives Nothing,
    ''' which matches neither type, so the result is 0.
    ''' </summary>
    Public Function Get_AFamt(ByVal Fd_ID As String, ByVal TotalDMFed As Single) As Single
        Dim DMamt As Single = Get_DMamt(Fd_ID, TotalDMFed)
        Dim dmRatio As Single
        Dim AFamt As Single
        'Me is a feed not a Composite
        If TypeOf (Me(Fd_ID)) Is clsFeed Then
            dmRatio = DirectCast(Me(Fd_ID), clsFeed).DM / 100.0F
            AFamt = DMamt / dmRatio
        ElseIf TypeOf (Me(Fd_ID)) Is clsComposite Then
            'me is a composite
            'convert amount
            AFamt = DirectCast(Me(Fd_ID), clsComposite).Get_AF_Amt(DMamt)
        End If
        Return AFamt
    End Function
    ''' <summary>
    ''' The feed's as-fed amount as a percentage of the recipe's total as fed at the same dry-matter
    ''' total. A TotalDMFed of 0 or less gives 0 and avoids dividing 0 by 0.
    ''' </summary>
    Public Function Get_perAF(ByVal x As Integer, ByVal TotalDMFed As Single) As Single
        If TotalDMFed > 0.0F Then
            Return Get_AFamt(x, TotalDMFed) / Get_TotalAsFed(TotalDMFed) * 100.0F
        Else
            Return 0.0F
        End If
    End Function
    ''' <summary>
    ''' Sums the as-fed amount of each item for the given dry-matter total. For example, perDM 50
    ''' and 50 at DM 90 and 30 with 100 fed gives 55.6 plus 166.7, or 222.2.
    ''' </summary>
    Public Function Get_TotalAsFed(ByVal TotalDMFed As Single) As Single
        Dim x As Integer
        Dim TotAsFed As Single = 0.0F
        Dim dmRatio As Single
        If Feeds.Count > 0 Then
            For X = 0 To Feeds.Count - 1
                'Me is a feed not a Composite
                If TypeOf (Feeds(X)) Is clsFeed Then
                    ' Repeats the plain-feed conversion of Get_AFamt inline, so both give the same
                    ' amounts.
                    dmRatio = DirectCast(Feeds(X), clsFeed).DM / 100.0F
                    TotAsFed += Get_DMamt(X, TotalDMFed) / dmRatio
                ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                    'Me is a composite
                    TotAsFed += Get_AFamt(X, TotalDMFed)
                End If
            Next
        End If
        Return TotAsFed
    End Function
    ''' <summary>
    ''' Finds the as-fed total for 100 of dry matter, then scales it to TotalAsFed. With perDM 50
    ''' and 50 at DM 90 and 30, 100 of dry matter is 222.2 as fed, so 444.4 as fed corresponds to
    ''' 200 of dry matter. Composites use their DM fraction here too. It returns 0 when no as-fed
    ''' total forms.
    ''' </summary>
    Public Function Get_TotalDMFed(ByVal TotalAsFed As Single) As Single
        Dim x As Integer
        Dim TotDMFed As Single = 0.0F
        Dim dmRatio As Single
        If Feeds.Count > 0 Then
            For X = 0 To Feeds.Count - 1
                'Me is a feed not a Composite
                If TypeOf (Feeds(X)) Is clsFeed Then
                    dmRatio = DirectCast(Feeds(X), clsFeed).DM / 100.0F
                ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                    dmRatio = DirectCast(Feeds(X), clsComposite).DM / 100.0F
                End If
                TotDMFed += Get_DMamt(X, 100.0F) / dmRatio
            Next
        End If
        If TotDMFed > 0.0F Then
            Return TotalAsFed / TotDMFed * 100.0F
        Else
            Return 0.0F
        End If
    End Function
    ''' <summary>
    ''' Returns the amounts in feed order for the given total. It returns Nothing rather than an
    ''' empty list when there are no percentages, so callers must check for Nothing.
    ''' </summary>
    Public Function Get_DMamts(ByVal TotalDMFed As Single) As List(Of Single)
        Dim x As Integer
        Dim dms As New List(Of Single)
        If perDM Is Nothing Then
            Return Nothing
        ElseIf perDM.Count > 0 Then
            For X = 0 To perDM.Count - 1
                dms.Add(perDM(X) / 100.0F * TotalDMFed)
            Next
            Return dms
        Else
            Return Nothing
        End If
    End Function
    Public Function Get_AFamts(ByVal TotalDMFed As Single) As List(Of Single)
        'TotalDMFed is needed to set percents, even without an amount to convert
        Dim TotalAsFed As Single = Get_TotalAsFed(TotalDMFed)
        Dim x As Integer
        Dim Afs As New List(Of Single)
        ' Like Get_DMamts, an empty recipe returns Nothing rather than an empty list.
        If Feeds Is Nothing Then
            Return Nothing
        ElseIf Feeds.Count > 0 Then
            For X = 0 To Feeds.Count - 1
                Afs.Add(Get_AFamt(X, TotalDMFed))
            Next
            Return Afs
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Swaps the item and its dry-matter share with the one above. Index 0 is left alone. Only
    ''' _Feeds and _perDM move, so perAsFed and the other lists no longer line up until rebuilt.
    ''' </summary>
    Public Sub MoveFeedUp(ByVal curIndex As Integer)
        If curIndex = 0 Then Return
        Dim LF_Fd As Object
        Dim LF_perDM As Single
        LF_Fd = Feeds(curIndex - 1)
        LF_perDM = perDM(curIndex - 1)
        Feeds(curIndex - 1) = Feeds(curIndex)
        perDM(curIndex - 1) = perDM(curIndex)
        Feeds(curIndex) = LF_Fd
        perDM(curIndex) = LF_perDM
    End Sub
    Public Sub MoveFeedUp(ByVal Fd_ID As String)
        Dim Fd_Index As Integer = GetFeedIndex(Fd_ID)
        ' An unknown ID does nothing.
        If Not Fd_Index < 0 Then MoveFeedUp(Fd_Index)
    End Sub
    ''' <summary>
    ''' Mirrors MoveFeedUp: the last position is left alone, and a curIndex past the end throws from
    ''' the list.
    ''' </summary>
    Public Sub MoveFeedDown(ByVal curIndex As Integer)
        If curIndex = Feeds.Count - 1 Then Return
        Dim LF_Fd As Object
        Dim LF_perDM As Single
        LF_Fd = Feeds(curIndex + 1)
        LF_perDM = perDM(curIndex + 1)
        Feeds(curIndex + 1) = Feeds(curIndex)
        perDM(curIndex + 1) = perDM(curIndex)
        Feeds(curIndex) = LF_Fd
        perDM(curIndex) = LF_perDM
    End Sub
    Public Sub MoveFeedDown(ByVal Fd_ID As String)
        Dim Fd_Index As Integer = GetFeedIndex(Fd_ID)
        If Not Fd_Index < 0 Then MoveFeedDown(Fd_Index)
    End Sub
    ''' <summary>
    ''' Clamps the target into 0 to Count-1 before removal. It then removes the item and its share
    ''' and inserts a fresh copy made by the clsFeed or clsComposite copy constructor, so outside
    ''' references to the old object no longer point into the recipe. For example, with 4 feeds,
    ''' moving the second to 10 clamps to 3. After removal 3 remain, and Insert at 3 appends. An
    ''' unknown ID gives index -1, and the list access throws.
    ''' </summary>
    Public Sub ChangeFeedIndex(Fd_ID As String, NewFdIndex As Integer)
        If NewFdIndex < 0 Then NewFdIndex = 0
        If NewFdIndex > Feeds.Count - 1 Then NewFdIndex = Feeds.Count - 1

        Dim Fd As clsFeed = Nothing
        Dim Comp As clsComposite = Nothing
        Dim FdPer As Single
        Dim IsComposite As Boolean

        Dim Index As Integer = GetFeedIndex(Fd_ID)

        If TypeOf (Feeds(Index)) Is clsFeed Then
            Fd = New clsFeed(DirectCast(Feeds(Index), clsFeed))
            IsComposite = False
        ElseIf TypeOf (Feeds(Index)) Is clsComposite Then
            Comp = New clsComposite(DirectCast(Feeds(Index), clsComposite))
            IsComposite = True
        End If

        FdPer = perDM(Index)
        Feeds.RemoveAt(Index)
        perDM.RemoveAt(Index)

        If IsComposite = False Then
            Feeds.Insert(NewFdIndex, Fd)
        Else
            Feeds.Insert(NewFdIndex, Comp)
        End If
        perDM.Insert(NewFdIndex, FdPer)
    End Sub

    ''' <summary>
    ''' For each ID in turn, finds its current position Y and swaps it with the item at its rank.
    ''' The item displaced from that rank is replaced by a copy, while the moved item keeps its
    ''' reference. Swaps run in order, so a later ID is found where earlier swaps left it. For
    ''' example, with A B C, IDs C and A and ranks 0 and 1: C swaps with A to give C B A, then A
    ''' swaps with B to give C A B. A rank at or past Feeds.Count throws.
    ''' </summary>
    Public Sub ReOrderFeeds(ByVal Fd_IDs As ArrayList, Rank As ArrayList)
        If Fd_IDs.Count <= 1 Or Rank.Count <= 1 Then Return
        If Not Fd_IDs.Count = Rank.Count Then Return
        If Fd_IDs.Count > 1 Then
            For X As Integer = 0 To Fd_IDs.Count - 1
                ' CInt accepts numeric strings and other numbers in Rank. The following comparison
                ' of FeedID(Y) with Fd_IDs(X) compares a String with an Object and is resolved at
                ' run time. A negative rank skips that ID.
                Dim NewIndex As Integer = CInt(Rank(X))
                If Not NewIndex < 0 Then
                    For Y As Integer = 0 To Feeds.Count - 1
                        If FeedID(Y) = Fd_IDs(X) Then
                            If Not Y = NewIndex Then
                                If TypeOf (Feeds(NewIndex)) Is clsFeed Then
                                    Dim F As clsFeed = New clsFeed(DirectCast(Feeds(NewIndex), clsFeed))
                                    Dim P As Single = perDM(NewIndex)
                                    _Feeds(NewIndex) = Feeds(Y)
                                    _perDM(NewIndex) = perDM(Y)
                                    _Feeds(Y) = F
                                    _perDM(Y) = P
                                ElseIf TypeOf (Feeds(NewIndex)) Is clsComposite Then
                                    Dim C As clsComposite = New clsComposite(DirectCast(Feeds(NewIndex), clsComposite))
                                    Dim P As Single = perDM(NewIndex)
                                    _Feeds(NewIndex) = Feeds(Y)
                                    _perDM(NewIndex) = perDM(Y)
                                    _Feeds(Y) = C
                                    _perDM(Y) = P
                                End If
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Typed version of the ArrayList overload, with the same swapping rules and the same early
    ''' exits for fewer than two entries or unequal counts.
    ''' </summary>
    Public Sub ReOrderFeeds(ByVal Fd_IDs As List(Of String), Rank As List(Of Integer))
        If Fd_IDs.Count <= 1 Or Rank.Count <= 1 Then Return
        If Not Fd_IDs.Count = Rank.Count Then Return
        If Fd_IDs.Count > 1 Then
            For X As Integer = 0 To Fd_IDs.Count - 1
                Dim NewIndex As Integer = Rank(X)
                If Not NewIndex < 0 Then
                    For Y As Integer = 0 To Feeds.Count - 1
                        If FeedID(Y) = Fd_IDs(X) Then
                            If Not Y = NewIndex Then
                                If TypeOf (Feeds(NewIndex)) Is clsFeed Then
                                    Dim F As clsFeed = New clsFeed(DirectCast(Feeds(NewIndex), clsFeed))
                                    Dim P As Single = perDM(NewIndex)
                                    _Feeds(NewIndex) = Feeds(Y)
                                    _perDM(NewIndex) = perDM(Y)
                                    _Feeds(Y) = F
                                    _perDM(Y) = P
                                ElseIf TypeOf (Feeds(NewIndex)) Is clsComposite Then
                                    Dim C As clsComposite = New clsComposite(DirectCast(Feeds(NewIndex), clsComposite))
                                    Dim P As Single = perDM(NewIndex)
                                    _Feeds(NewIndex) = Feeds(Y)
                                    _perDM(NewIndex) = perDM(Y)
                                    _Feeds(Y) = C
                                    _perDM(Y) = P
                                End If
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Passes the rename to every item, and each item decides whether curFeedID applies to it or to
    ''' something nested in it. Any item that is not a clsFeed is cast to clsComposite.
    ''' </summary>
    Public Sub Edit_FeedID(ByVal curFeedID As String, ByVal newName As String, ByVal newSource As String, ByVal newSourceID As String)

        If _Feeds.Count > 0 Then
            For X As Integer = 0 To _Feeds.Count - 1
                If TypeOf (_Feeds.Item(X)) Is clsFeed Then
                    DirectCast(_Feeds.Item(X), clsFeed).Edit_FeedID(curFeedID, newName, newSource, newSourceID)
                Else
                    DirectCast(_Feeds.Item(X), clsComposite).Edit_FeedID(curFeedID, newName, newSource, newSourceID)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' For a matching plain feed, Edit_Feed_Value must return OK. Any other result text is thrown
    ''' as an ApplicationException, and success ends the loop. Every composite visited before that
    ''' point receives the edit regardless of its own ID, because composites search their own
    ''' contents. Their exceptions are rethrown as ApplicationException carrying only the message.
    ''' </summary>
    Public Sub ChangeFeedValue(Fd_ID As String, Variable As String, Value As Object, Optional EditedBy As String = "", Optional LUD As Date = #1/1/1900#)
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                If TypeOf (Feeds(X)) Is clsFeed Then
                    If DirectCast(Feeds(X), clsFeed).ID = Fd_ID Then
                        Dim Result As String = DirectCast(Feeds(X), clsFeed).Edit_Feed_Value(Variable, Value, EditedBy, LUD)
                        If Result = "OK" Then
                            Exit For
                        Else
                            Throw New System.ApplicationException(Result)
                        End If
                    End If
                ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                    Try
                        DirectCast(Feeds(X), clsComposite).Edit_Feed_Value(Fd_ID, Variable, Value, EditedBy, LUD)
                    Catch excp As Exception
                        Throw New System.ApplicationException(excp.Message)
                    End Try
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rejects a replacement whose ID differs. It then swaps the replacement in at the first
    ''' top-level position with that ID, keeping the dry-matter share already at that position. An
    ''' unknown ID leaves the recipe unchanged, and nested composites are not searched. A newFd of
    ''' neither type skips the ID check.
    ''' </summary>
    Public Sub ReplaceFeed(ByVal Fd_ID As String, newFd As Object)
        If TypeOf (newFd) Is clsFeed Then
            If Fd_ID <> DirectCast(newFd, clsFeed).ID Then Throw New System.ApplicationException("Cannot replace " & Fd_ID & " with " & DirectCast(newFd, clsFeed).ID & ".")
        ElseIf TypeOf (newFd) Is clsComposite Then
            If Fd_ID <> DirectCast(newFd, clsComposite).ID Then Throw New System.ApplicationException("Cannot replace " & Fd_ID & " with " & DirectCast(newFd, clsComposite).ID & ".")
        End If

        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                If FeedID(X) = Fd_ID Then
                    Feeds.RemoveAt(X)
                    Feeds.Insert(X, newFd)
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Replaces every top-level item with the same ID, and asks every composite it does not replace
    ''' to do the same within its own contents. A feed used directly and inside composites is
    ''' therefore updated everywhere. RemoveAt followed by Insert at the same index keeps the count,
    ''' so the loop indices stay valid. A newFd that is not a clsFeed is cast to clsComposite.
    ''' </summary>
    Public Sub Replace_Feed(ByVal newFd As Object)
        Dim FdID As String
        Dim IsComposite As Boolean
        If TypeOf newFd Is clsFeed Then
            FdID = DirectCast(newFd, clsFeed).ID
            IsComposite = False
        Else
            FdID = DirectCast(newFd, clsComposite).ID
            IsComposite = True
        End If
        If _Feeds.Count > 0 Then
            For X As Integer = 0 To _Feeds.Count - 1
                If TypeOf _Feeds(X) Is clsFeed Then
                    If DirectCast(_Feeds(X), clsFeed).ID = FdID Then
                        _Feeds.RemoveAt(X)
                        _Feeds.Insert(X, newFd)
                    End If
                Else
                    If IsComposite Then
                        If DirectCast(_Feeds(X), clsComposite).ID = FdID Then
                            _Feeds.RemoveAt(X)
                            _Feeds.Insert(X, newFd)
                        Else
                            DirectCast(_Feeds(X), clsComposite).Replace_Feed(newFd)
                        End If
                    Else
                        DirectCast(_Feeds(X), clsComposite).Replace_Feed(newFd)
                    End If

                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Costs AsFed units at the item's WorkingPrice per 1000 units, so 500 as fed at 200 gives 100.
    ''' An item of neither type costs 0.
    ''' </summary>
    Public Function [Cost](ByVal x As Integer, ByVal AsFed As Single) As Single
        Dim c As Single
        If TypeOf (Feeds(x)) Is clsFeed Then
            c = AsFed * DirectCast(Feeds(x), clsFeed).WorkingPrice / 1000.0F
        ElseIf TypeOf (Feeds(x)) Is clsComposite Then
            c = AsFed * DirectCast(Feeds(x), clsComposite).WorkingPrice / 1000.0F
        End If
        Return c
    End Function
    ''' <summary>
    ''' An unknown ID costs 0.
    ''' </summary>
    Public Function [Cost](ByVal Fd_ID As String, ByVal AsFed As Single) As Single
        Dim x As Integer = GetFeedIndex(Fd_ID)
        If Not x < 0 Then
            Return [Cost](x, AsFed)
        Else
            Return 0.0F
        End If
    End Function
    ''' <summary>
    ''' Converts each share of TotalDMFed to an as-fed amount by the item's DM fraction and prices
    ''' it with Cost. For example, 20 percent of 10 at DM 50 is 4 as fed, which at 250 costs 1. An
    ''' item with DM of 0 or less counts as 0 as fed instead of dividing by zero.
    ''' </summary>
    Public Function TotalCost(ByVal TotalDMFed As Single) As Single
        Dim TotCost As Single = 0.0F
        Dim DMamt As Single
        Dim AsFed As Single
        Dim dmr As Single
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                DMamt = perDM(X) / 100.0F * TotalDMFed
                If TypeOf (Feeds(X)) Is clsFeed Then
                    If DirectCast(Feeds(X), clsFeed).DM > 0.0F Then
                        dmr = DirectCast(Feeds(X), clsFeed).DM / 100.0F
                        AsFed = DMamt / dmr
                    Else
                        AsFed = 0.0F
                    End If
                ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                    If DirectCast(Feeds(X), clsComposite).DM > 0.0F Then
                        'me is a composite
                        'convert amount
                        dmr = DirectCast(Feeds(X), clsComposite).DM / 100.0F
                        AsFed = DMamt / dmr
                    Else
                        AsFed = 0.0F
                    End If
                End If
                TotCost = TotCost + [Cost](X, AsFed)
            Next
        End If
        Return TotCost
    End Function
    ''' <summary>
    ''' Prices only plain feeds flagged as purchased. Each composite is converted to as fed by its
    ''' DM fraction and passed to GetCompositePurchasedCost, which prices only its purchased parts.
    ''' </summary>
    Public Function TotalPurchasedCost(ByVal TotalDMFed As Single) As Single
        Dim TotCost As Single = 0.0F
        Dim DMamt As Single
        Dim AsFed As Single
        If Feeds.Count > 0 Then
            For X As Integer = 0 To Feeds.Count - 1
                DMamt = perDM(X) / 100.0F * TotalDMFed
                If TypeOf (Feeds(X)) Is clsFeed Then
                    If DirectCast(Feeds(X), clsFeed).Purchased = True Then
                        Dim dmr As Single = DirectCast(Feeds(X), clsFeed).DM / 100.0F
                        AsFed = DMamt / dmr
                        TotCost = TotCost + [Cost](X, AsFed)
                    End If
                ElseIf TypeOf (Feeds(X)) Is clsComposite Then
                    'me is a composite
                    Dim dmr As Single = DirectCast(Feeds(X), clsComposite).DM / 100.0F
                    'convert amount
                    AsFed = DMamt / dmr
                    TotCost += GetCompositePurchasedCost(DirectCast(Feeds(X), clsComposite), AsFed)
                End If
            Next
        End If
        Return TotCost
    End Function
    ''' <summary>
    ''' Splits AsFed among the composite's parts by their as-fed percentages and prices each
    ''' purchased plain part. Nested composites receive their slice and recurse. For example, 100 as
    ''' fed with a purchased part at 40 percent and a price of 250 adds 100 times 0.4 times 0.25,
    ''' which is 10. Parts that are not purchased add nothing.
    ''' </summary>
    Public Function GetCompositePurchasedCost(ByVal Comp As clsComposite, ByVal AsFed As Single) As Single
        Dim TotCost As Single = 0.0F
        If Comp.Feeds.Count > 0 Then
            For CompIndex As Integer = 0 To Comp.Feeds.Count - 1
                If TypeOf (Comp(CompIndex)) Is clsFeed Then
                    If DirectCast(Comp(CompIndex), clsFeed).Purchased = True Then
                        TotCost += AsFed * (Comp.AFper(CompIndex) / 100.0F) * (DirectCast(Comp(CompIndex), clsFeed).WorkingPrice / 1000.0F)
                    End If
                ElseIf TypeOf (Comp(CompIndex)) Is clsComposite Then
                    TotCost += GetCompositePurchasedCost(DirectCast(Comp(CompIndex), clsComposite), (AsFed * (Comp.AFper(CompIndex) / 100.0F)))
                End If 'End Feed/Composite Id
            Next
        End If
        Return TotCost
    End Function
    ''' <summary>
    ''' Averages each nutrient over the feeds, weighted by dry-matter share on the assumption that
    ''' the shares sum to 100, and stores every static result. The For Each casts each item to
    ''' clsFeed, so a recipe holding a composite throws InvalidCastException here. Shares are looked
    ''' up by ID, so two feeds with one ID both use the first one's share.
    ''' </summary>
    Public Sub BuildWtdAvgNutrientValues()
        Dim Fd_ID As String
        Dim TotDM As Single = 0.0F
        Dim CP As Single = 0.0F
        Dim EE As Single = 0.0F
        Dim NEm As Single = 0.0F
        Dim NEg As Single = 0.0F
        Dim Ca As Single = 0.0F
        Dim TP As Single = 0.0F
        Dim CoP As Single = 0.0F
        Dim Inputted_TDN As Single = 0.0F
        Dim Inputted_NEm As Single = 0.0F
        Dim Inputted_NEg As Single = 0.0F
        Dim ADIP As Single = 0.0F
        Dim NDIP As Single = 0.0F
        Dim NFC As Single = 0.0F
        Dim NDF As Single = 0.0F
        Dim Lignin As Single = 0.0F
        Dim Ash As Single = 0.0F
        Dim TFA_EE As Single = 0.0F
        Dim TFA_DM As Single = 0.0F
        Dim C12_0 As Single = 0.0F
        Dim C14_0 As Single = 0.0F
        Dim C16_0 As Single = 0.0F
        Dim C16_1 As Single = 0.0F
        Dim C18_0 As Single = 0.0F
        Dim C18_1_Trans As Single = 0.0F
        Dim C18_1_Cis As Single = 0.0F
        Dim C18_2 As Single = 0.0F
        Dim C18_3 As Single = 0.0F
        Dim OtherLipid As Single = 0.0F
        Dim Prot_A_ID As Single = 0.0F
        Dim Prot_B1_ID As Single = 0.0F
        Dim Prot_B2_ID As Single = 0.0F
        Dim PAF As Single = 0.0F
        Dim L1_per_TDN As Single = 0.0F

    Dim L1_MEng_Conc As Single = 0.0F
    Dim L1_NEm_Conc As Single = 0.0F
    Dim L1_NEg_Conc As Single = 0.0F

        Dim DMper As Single = 0.0F
        Dim DMratio As Single = 0.0F

        If Not IsNothing(Feeds) Then
            For Each F As clsFeed In Feeds
                Fd_ID = F.ID

                ' DMper and DMratio give the recipe's dry matter as the sum of shares over the sum
                ' of share divided by DM, and the factor 10 cancels. For example, shares of 50 and
                ' 50 at DM 90 and 30 give 10 divided by 22.2, times 100, which is 45.
                DMper = DMper + 10.0F * (perDM(Fd_ID) / 100.0F)
                DMratio = DMratio + 10.0F * (perDM(Fd_ID) / 100.0F) / (F.DM / 100.0F)
                TotDM = TotDM + (F.DM * (perDM(Fd_ID) / 100.0F))
                CP = CP + (F.CP * (perDM(Fd_ID) / 100.0F))
                EE = EE + (F.EE * (perDM(Fd_ID) / 100.0F))
                NEm = NEm + (F.NEm * (perDM(Fd_ID) / 100.0F))
                NEg = NEg + (F.NEg * (perDM(Fd_ID) / 100.0F))
                Ca = Ca + (F.Ca * (perDM(Fd_ID) / 100.0F))
                TP = TP + (F.P * (perDM(Fd_ID) / 100.0F))
                CoP = CoP + (F.CoProduct * (perDM(Fd_ID) / 100.0F))

                Inputted_TDN = Inputted_TDN + (F.Inputted_TDN * (perDM(Fd_ID) / 100.0F))
                Inputted_NEm = Inputted_NEm + (F.Inputted_NEm * (perDM(Fd_ID) / 100.0F))
                Inputted_NEg = Inputted_NEg + (F.Inputted_NEg * (perDM(Fd_ID) / 100.0F))

                ADIP = ADIP + (F.ADIP * (perDM(Fd_ID) / 100.0F))
                NDIP = NDIP + (F.NDIP * (perDM(Fd_ID) / 100.0F))
                NFC = NFC + (F.NFC * (perDM(Fd_ID) / 100.0F))
                NDF = NDF + (F.NDF * (perDM(Fd_ID) / 100.0F))
                Lignin = Lignin + (F.Lignin * (perDM(Fd_ID) / 100.0F))
                Ash = Ash + (F.Ash * (perDM(Fd_ID) / 100.0F))

                TFA_EE = TFA_EE + (F.TFA_EE * (perDM(Fd_ID) / 100.0F))
                TFA_DM = TFA_DM + (F.TFA_DM * (perDM(Fd_ID) / 100.0F))

                C12_0 = C12_0 + (F.C12_0 * (perDM(Fd_ID) / 100.0F))
                C14_0 = C14_0 + (F.C14_0 * (perDM(Fd_ID) / 100.0F))
                C16_0 = C16_0 + (F.C16_0 * (perDM(Fd_ID) / 100.0F))
                C16_1 = C16_1 + (F.C16_1 * (perDM(Fd_ID) / 100.0F))
                C18_0 = C18_0 + (F.C18_0 * (perDM(Fd_ID) / 100.0F))
                C18_1_Trans = C18_1_Trans + (F.C18_1_Trans * (perDM(Fd_ID) / 100.0F))
                C18_1_Cis = C18_1_Cis + (F.C18_1_Cis * (perDM(Fd_ID) / 100.0F))
                C18_2 = C18_2 + (F.C18_2 * (perDM(Fd_ID) / 100.0F))
                C18_3 = C18_3 + (F.C18_3 * (perDM(Fd_ID) / 100.0F))
                OtherLipid = OtherLipid + (F.OtherLipid * (perDM(Fd_ID) / 100.0F))

                Prot_A_ID = Prot_A_ID + (F.Prot_A_ID * (perDM(Fd_ID) / 100.0F))
                Prot_B1_ID = Prot_B1_ID + (F.Prot_B1_ID * (perDM(Fd_ID) / 100.0F))
                Prot_B2_ID = Prot_B2_ID + (F.Prot_B2_ID * (perDM(Fd_ID) / 100.0F))

                PAF = PAF + (F.PAF * (perDM(Fd_ID) / 100.0F))

                L1_per_TDN = L1_per_TDN + (F.L1_per_TDN_1X * (perDM(Fd_ID) / 100.0F))

                L1_MEng_Conc = L1_MEng_Conc + (F.L1_MEng_1X_Conc * (perDM(Fd_ID) / 100.0F))
                L1_NEm_Conc = L1_NEm_Conc + (F.L1_NEm_1X_Conc * (perDM(Fd_ID) / 100.0F))
                L1_NEg_Conc = L1_NEg_Conc + (F.L1_NEg_1X_Conc * (perDM(Fd_ID) / 100.0F))

            Next 'F
        End If

        ' A DMratio of 0 or less, as with no feeds or all-zero shares, stores the placeholder
        ' instead of dividing by zero.
        If DMratio <= 0.0F Then
            _DM = CSng(DMNOTDEFINEDVALUE)
        Else
            _DM = DMper / DMratio * 100.0F
        End If
        _CP = CP
        _EE = EE
        _NEm = NEm
        _NEg = NEg
        _Ca = Ca
        _P = TP
        _CoProduct = CoP
        _Inputted_TDN = Inputted_TDN
        _Inputted_NEm = Inputted_NEm
        _Inputted_NEg = Inputted_NEg
        _ADIP = ADIP
        _NDIP = NDIP
        _NFC = NFC
        _NDF = NDF
        _Lignin = Lignin
        _Ash = Ash
        _TFA_EE = TFA_EE
        _TFA_DM = TFA_DM
        _C12_0 = C12_0
        _C14_0 = C14_0
        _C16_0 = C16_0
        _C16_1 = C16_1
        _C18_0 = C18_0
        _C18_1_Trans = C18_1_Trans
        _C18_1_Cis = C18_1_Cis
        _C18_2 = C18_2
        _C18_3 = C18_3
        _OtherLipid = OtherLipid
        _Prot_A_ID = Prot_A_ID
        _Prot_B1_ID = Prot_B1_ID
        _Prot_B2_ID = Prot_B2_ID
        _L1_per_TDN_1X = L1_per_TDN


        _L1_MEng_1X_Conc = L1_MEng_Conc
        _L1_NEm_1X_Conc = L1_NEm_Conc
        _L1_NEg_1X_Conc = L1_NEg_Conc
    End Sub
    ''' <summary>
    ''' Performs the same weighted averaging as BuildWtdAvgNutrientValues, but AvgWhichNutrients
    ''' chooses the static library averages, the discounted L1 averages, or both. Shares and
    ''' previous values are looked up by feed ID, so duplicate IDs share the first entry. Every item
    ''' must be a clsFeed for the For Each cast.
    ''' </summary>
    Public Sub BuildWtdAvgNutrientValuesFdID(Optional ByVal AvgWhichNutrients As WhichNutrients = WhichNutrients.AllValues,
                                             Optional ByVal DMI As Single = 0,
                                             Optional ByVal FBW As Single = 0, Optional BreedType As String = "")
        Dim Fd_ID As String
        Dim TotDM As Single = 0.0F
        Dim CP As Single = 0.0F
        Dim EE As Single = 0.0F
        Dim NEm As Single = 0.0F
        Dim NEg As Single = 0.0F
        Dim Ca As Single = 0.0F
        Dim TP As Single = 0.0F
        Dim CoP As Single = 0.0F
        Dim Inputted_TDN As Single = 0.0F
        Dim Inputted_NEm As Single = 0.0F
        Dim Inputted_NEg As Single = 0.0F
        Dim ADIP As Single = 0.0F
        Dim NDIP As Single = 0.0F
        Dim NFC As Single = 0.0F
        Dim NDF As Single = 0.0F
        Dim Lignin As Single = 0.0F
        Dim Ash As Single = 0.0F
        Dim TFA_EE As Single = 0.0F
        Dim TFA_DM As Single = 0.0F
        Dim C12_0 As Single = 0.0F
        Dim C14_0 As Single = 0.0F
        Dim C16_0 As Single = 0.0F
        Dim C16_1 As Single = 0.0F
        Dim C18_0 As Single = 0.0F
        Dim C18_1_Trans As Single = 0.0F
        Dim C18_1_Cis As Single = 0.0F
        Dim C18_2 As Single = 0.0F
        Dim C18_3 As Single = 0.0F
        Dim OtherLipid As Single = 0.0F
        Dim Prot_A_ID As Single = 0.0F
        Dim Prot_B1_ID As Single = 0.0F
        Dim Prot_B2_ID As Single = 0.0F
        Dim PAF As Single = 0.0F
        Dim L1_per_TDN As Single = 0.0F

        Dim L1_MEng_Conc As Single = 0.0F
        Dim L1_NEm_Conc As Single = 0.0F
        Dim L1_NEg_Conc As Single = 0.0F

        'Discounted values
        Dim discL1_per_TDN As Single = 0.0F

        Dim discL1_MEng_Conc As Single = 0.0F
        Dim discL1_NEm_Conc As Single = 0.0F
        Dim discL1_NEg_Conc As Single = 0.0F

        Dim L1Ses_TDN As Single
        Dim L1Ses_MEng As Single
        Dim L1Ses_NEm As Single
        Dim L1Ses_NEg As Single

        Dim DMper As Single = 0.0F
        Dim DMratio As Single = 0.0F

        If Not IsNothing(Feeds) Then
            For Each F As clsFeed In Feeds
                Fd_ID = F.ID
                ' The static sums are skipped entirely for a dynamic-only build, so their locals
                ' stay 0 and are never stored.
                If AvgWhichNutrients = WhichNutrients.StaticLibraryValues Or AvgWhichNutrients = WhichNutrients.AllValues Then
                    DMper = DMper + 10.0F * (perDM(Fd_ID) / 100.0F)
                    DMratio = DMratio + 10.0F * (perDM(Fd_ID) / 100.0F) / (F.DM / 100.0F)
                    TotDM = TotDM + (F.DM * (perDM(Fd_ID) / 100.0F))
                    CP = CP + (F.CP * (perDM(Fd_ID) / 100.0F))
                    EE = EE + (F.EE * (perDM(Fd_ID) / 100.0F))
                    NEm = NEm + (F.NEm * (perDM(Fd_ID) / 100.0F))
                    NEg = NEg + (F.NEg * (perDM(Fd_ID) / 100.0F))
                    Ca = Ca + (F.Ca * (perDM(Fd_ID) / 100.0F))
                    TP = TP + (F.P * (perDM(Fd_ID) / 100.0F))
                    CoP = CoP + (F.CoProduct * (perDM(Fd_ID) / 100.0F))

                    Inputted_TDN = Inputted_TDN + (F.Inputted_TDN * (perDM(Fd_ID) / 100.0F))
                    Inputted_NEm = Inputted_NEm + (F.Inputted_NEm * (perDM(Fd_ID) / 100.0F))
                    Inputted_NEg = Inputted_NEg + (F.Inputted_NEg * (perDM(Fd_ID) / 100.0F))

                    ADIP = ADIP + (F.ADIP * (perDM(Fd_ID) / 100.0F))
                    NDIP = NDIP + (F.NDIP * (perDM(Fd_ID) / 100.0F))
                    NFC = NFC + (F.NFC * (perDM(Fd_ID) / 100.0F))
                    NDF = NDF + (F.NDF * (perDM(Fd_ID) / 100.0F))
                    Lignin = Lignin + (F.Lignin * (perDM(Fd_ID) / 100.0F))
                    Ash = Ash + (F.Ash * (perDM(Fd_ID) / 100.0F))

                    TFA_EE = TFA_EE + (F.TFA_EE * (perDM(Fd_ID) / 100.0F))
                    TFA_DM = TFA_DM + (F.TFA_DM * (perDM(Fd_ID) / 100.0F))

                    C12_0 = C12_0 + (F.C12_0 * (perDM(Fd_ID) / 100.0F))
                    C14_0 = C14_0 + (F.C14_0 * (perDM(Fd_ID) / 100.0F))
                    C16_0 = C16_0 + (F.C16_0 * (perDM(Fd_ID) / 100.0F))
                    C16_1 = C16_1 + (F.C16_1 * (perDM(Fd_ID) / 100.0F))
                    C18_0 = C18_0 + (F.C18_0 * (perDM(Fd_ID) / 100.0F))
                    C18_1_Trans = C18_1_Trans + (F.C18_1_Trans * (perDM(Fd_ID) / 100.0F))
                    C18_1_Cis = C18_1_Cis + (F.C18_1_Cis * (perDM(Fd_ID) / 100.0F))
                    C18_2 = C18_2 + (F.C18_2 * (perDM(Fd_ID) / 100.0F))
                    C18_3 = C18_3 + (F.C18_3 * (perDM(Fd_ID) / 100.0F))
                    OtherLipid = OtherLipid + (F.OtherLipid * (perDM(Fd_ID) / 100.0F))

                    Prot_A_ID = Prot_A_ID + (F.Prot_A_ID * (perDM(Fd_ID) / 100.0F))
                    Prot_B1_ID = Prot_B1_ID + (F.Prot_B1_ID * (perDM(Fd_ID) / 100.0F))
                    Prot_B2_ID = Prot_B2_ID + (F.Prot_B2_ID * (perDM(Fd_ID) / 100.0F))

                    PAF = PAF + (F.PAF * (perDM(Fd_ID) / 100.0F))

                    L1_per_TDN = L1_per_TDN + (F.L1_per_TDN_1X * (perDM(Fd_ID) / 100.0F))

                    L1_MEng_Conc = L1_MEng_Conc + (F.L1_MEng_1X_Conc * (perDM(Fd_ID) / 100.0F))
                    L1_NEm_Conc = L1_NEm_Conc + (F.L1_NEm_1X_Conc * (perDM(Fd_ID) / 100.0F))
                    L1_NEg_Conc = L1_NEg_Conc + (F.L1_NEg_1X_Conc * (perDM(Fd_ID) / 100.0F))
                End If

                If AvgWhichNutrients = WhichNutrients.DynamicLevel1Values Or AvgWhichNutrients = WhichNutrients.AllValues Then
                    ' Passes the feed's previous discounted NEm, the DMI, FBW and BreedType
                    ' inputs, and the feed's own L1 TDN and NDF to CalcL1NEConcs. The L1Ses values
                    ' read after the call are weighted by share in the same way as the static
                    ' ones.
                    modLevel1Functions.CalcL1NEConcs(F, PrevL1NEmDiscConc(Fd_ID), DMI, FBW, BreedType, F.L1_per_TDN_1X, F.NDF,
                                                     L1Ses_TDN, L1Ses_MEng, L1Ses_NEm, L1Ses_NEg)

                    discL1_per_TDN += L1Ses_TDN * (perDM(Fd_ID) / 100.0F)
                    discL1_MEng_Conc += L1Ses_MEng * (perDM(Fd_ID) / 100.0F)
                    discL1_NEm_Conc += L1Ses_NEm * (perDM(Fd_ID) / 100.0F)
                    discL1_NEg_Conc += L1Ses_NEg * (perDM(Fd_ID) / 100.0F)

                    ' Stores this build's NEm result so the next dynamic build starts from it, so
                    ' repeated builds depend on call history. PrevL1NEmDiscConc must hold an entry
                    ' at each feed's position or the read above throws.
                    PrevL1NEmDiscConc(Fd_ID) = L1Ses_NEm
                End If

            Next 'F
        End If
        ' Static results are written only for StaticLibraryValues or AllValues, so a dynamic-only
        ' build leaves DM, CP and the rest as they were.
        If AvgWhichNutrients = WhichNutrients.StaticLibraryValues Or AvgWhichNutrients = WhichNutrients.AllValues Then
            If DMratio <= 0.0F Then
                _DM = CSng(DMNOTDEFINEDVALUE)
            Else
                _DM = DMper / DMratio * 100.0F
            End If
            _CP = CP
            _EE = EE
            _NEm = NEm
            _NEg = NEg
            _Ca = Ca
            _P = TP
            _CoProduct = CoP
            _Inputted_TDN = Inputted_TDN
            _Inputted_NEm = Inputted_NEm
            _Inputted_NEg = Inputted_NEg
            _ADIP = ADIP
            _NDIP = NDIP
            _NFC = NFC
            _NDF = NDF
            _Lignin = Lignin
            _Ash = Ash
            _TFA_EE = TFA_EE
            _TFA_DM = TFA_DM
            _C12_0 = C12_0
            _C14_0 = C14_0
            _C16_0 = C16_0
            _C16_1 = C16_1
            _C18_0 = C18_0
            _C18_1_Trans = C18_1_Trans
            _C18_1_Cis = C18_1_Cis
            _C18_2 = C18_2
            _C18_3 = C18_3
            _OtherLipid = OtherLipid
            _Prot_A_ID = Prot_A_ID
            _Prot_B1_ID = Prot_B1_ID
            _Prot_B2_ID = Prot_B2_ID
            _L1_per_TDN_1X = L1_per_TDN

            _L1_MEng_1X_Conc = L1_MEng_Conc

            _L1_NEm_1X_Conc = L1_NEm_Conc
            _L1_NEg_1X_Conc = L1_NEg_Conc
        End If
        ' Discounted results are written only for DynamicLevel1Values or AllValues, which keeps
        ' the two groups independent.
        If AvgWhichNutrients = WhichNutrients.DynamicLevel1Values Or AvgWhichNutrients = WhichNutrients.AllValues Then
            _L1_per_TDN_Disc = discL1_per_TDN
            _L1_MEng_Disc_Conc = discL1_MEng_Conc
            _L1_NEm_Disc_Conc = discL1_NEm_Conc
            _L1_NEg_Disc_Conc = discL1_NEg_Conc
        End If
    End Sub
    ''' <summary>
    ''' Index-based counterpart of BuildWtdAvgNutrientValuesFdID. Shares and previous NEm values are
    ''' read by position through currentIndex, so duplicate IDs each use their own share. _perDM and
    ''' PrevL1NEmDiscConc must be in the same order as Feeds. Every item must be a clsFeed for the
    ''' For Each cast.
    ''' </summary>
    Public Sub BuildWtdAvgNutrientValues(Optional ByVal AvgWhichNutrients As WhichNutrients = WhichNutrients.AllValues,
                                             Optional ByVal DMI As Single = 0,
                                             Optional ByVal FBW As Single = 0, Optional BreedType As String = "")
        Dim Fd_ID As String
        Dim TotAsFed As Single = 0.0F
        Dim CP As Single = 0.0F
        Dim EE As Single = 0.0F
        Dim NEm As Single = 0.0F
        Dim NEg As Single = 0.0F
        Dim Ca As Single = 0.0F
        Dim TP As Single = 0.0F
        Dim CoP As Single = 0.0F
        Dim Inputted_TDN As Single = 0.0F
        Dim Inputted_NEm As Single = 0.0F
        Dim Inputted_NEg As Single = 0.0F
        Dim ADIP As Single = 0.0F
        Dim NDIP As Single = 0.0F
        Dim NFC As Single = 0.0F
        Dim NDF As Single = 0.0F
        Dim Lignin As Single = 0.0F
        Dim Ash As Single = 0.0F
        Dim TFA_EE As Single = 0.0F
        Dim TFA_DM As Single = 0.0F
        Dim C12_0 As Single = 0.0F
        Dim C14_0 As Single = 0.0F
        Dim C16_0 As Single = 0.0F
        Dim C16_1 As Single = 0.0F
        Dim C18_0 As Single = 0.0F
        Dim C18_1_Trans As Single = 0.0F
        Dim C18_1_Cis As Single = 0.0F
        Dim C18_2 As Single = 0.0F
        Dim C18_3 As Single = 0.0F
        Dim OtherLipid As Single = 0.0F
        Dim Prot_A_ID As Single = 0.0F
        Dim Prot_B1_ID As Single = 0.0F
        Dim Prot_B2_ID As Single = 0.0F
        Dim PAF As Single = 0.0F
        Dim L1_per_TDN As Single = 0.0F

        Dim L1_MEng_Conc As Single = 0.0F
        Dim L1_NEm_Conc As Single = 0.0F
        Dim L1_NEg_Conc As Single = 0.0F

        'Discounted values
        Dim discL1_per_TDN As Single = 0.0F

        Dim discL1_MEng_Conc As Single = 0.0F
        Dim discL1_NEm_Conc As Single = 0.0F
        Dim discL1_NEg_Conc As Single = 0.0F

        Dim L1Ses_TDN As Single
        Dim L1Ses_MEng As Single
        Dim L1Ses_NEm As Single
        Dim L1Ses_NEg As Single

        Dim DMper As Single = 0.0F
        Dim DMratio As Single = 0.0F

        Dim currentIndex As Integer = -1

        If Not IsNothing(Feeds) Then
            For Each F As clsFeed In Feeds
                ' currentIndex starts at -1, so the first item reads position 0. For Each visits
                ' items in list order, which keeps the index aligned with Feeds.
                currentIndex += 1
                If AvgWhichNutrients = WhichNutrients.StaticLibraryValues Or AvgWhichNutrients = WhichNutrients.AllValues Then
                    DMper = DMper + 10.0F * (perDM(currentIndex) / 100.0F)
                    DMratio = DMratio + 10.0F * (perDM(currentIndex) / 100.0F) / (F.DM / 100.0F)
                    TotAsFed = TotAsFed + (F.DM * (perDM(currentIndex) / 100.0F))
                    CP = CP + (F.CP * (perDM(currentIndex) / 100.0F))
                    EE = EE + (F.EE * (perDM(currentIndex) / 100.0F))
                    NEm = NEm + (F.NEm * (perDM(currentIndex) / 100.0F))
                    NEg = NEg + (F.NEg * (perDM(currentIndex) / 100.0F))
                    Ca = Ca + (F.Ca * (perDM(currentIndex) / 100.0F))
                    TP = TP + (F.P * (perDM(currentIndex) / 100.0F))
                    CoP = CoP + (F.CoProduct * (perDM(currentIndex) / 100.0F))

                    Inputted_TDN = Inputted_TDN + (F.Inputted_TDN * (perDM(currentIndex) / 100.0F))
                    Inputted_NEm = Inputted_NEm + (F.Inputted_NEm * (perDM(currentIndex) / 100.0F))
                    Inputted_NEg = Inputted_NEg + (F.Inputted_NEg * (perDM(currentIndex) / 100.0F))

                    ADIP = ADIP + (F.ADIP * (perDM(currentIndex) / 100.0F))
                    NDIP = NDIP + (F.NDIP * (perDM(currentIndex) / 100.0F))
                    NFC = NFC + (F.NFC * (perDM(currentIndex) / 100.0F))
                    NDF = NDF + (F.NDF * (perDM(currentIndex) / 100.0F))
                    Lignin = Lignin + (F.Lignin * (perDM(currentIndex) / 100.0F))
                    Ash = Ash + (F.Ash * (perDM(currentIndex) / 100.0F))

                    TFA_EE = TFA_EE + (F.TFA_EE * (perDM(currentIndex) / 100.0F))
                    TFA_DM = TFA_DM + (F.TFA_DM * (perDM(currentIndex) / 100.0F))

                    C12_0 = C12_0 + (F.C12_0 * (perDM(currentIndex) / 100.0F))
                    C14_0 = C14_0 + (F.C14_0 * (perDM(currentIndex) / 100.0F))
                    C16_0 = C16_0 + (F.C16_0 * (perDM(currentIndex) / 100.0F))
                    C16_1 = C16_1 + (F.C16_1 * (perDM(currentIndex) / 100.0F))
                    C18_0 = C18_0 + (F.C18_0 * (perDM(currentIndex) / 100.0F))
                    C18_1_Trans = C18_1_Trans + (F.C18_1_Trans * (perDM(currentIndex) / 100.0F))
                    C18_1_Cis = C18_1_Cis + (F.C18_1_Cis * (perDM(currentIndex) / 100.0F))
                    C18_2 = C18_2 + (F.C18_2 * (perDM(currentIndex) / 100.0F))
                    C18_3 = C18_3 + (F.C18_3 * (perDM(currentIndex) / 100.0F))
                    OtherLipid = OtherLipid + (F.OtherLipid * (perDM(currentIndex) / 100.0F))

                    Prot_A_ID = Prot_A_ID + (F.Prot_A_ID * (perDM(currentIndex) / 100.0F))
                    Prot_B1_ID = Prot_B1_ID + (F.Prot_B1_ID * (perDM(currentIndex) / 100.0F))
                    Prot_B2_ID = Prot_B2_ID + (F.Prot_B2_ID * (perDM(currentIndex) / 100.0F))

                    PAF = PAF + (F.PAF * (perDM(currentIndex) / 100.0F))

                    L1_per_TDN = L1_per_TDN + (F.L1_per_TDN_1X * (perDM(currentIndex) / 100.0F))

                    L1_MEng_Conc = L1_MEng_Conc + (F.L1_MEng_1X_Conc * (perDM(currentIndex) / 100.0F))
                    L1_NEm_Conc = L1_NEm_Conc + (F.L1_NEm_1X_Conc * (perDM(currentIndex) / 100.0F))
                    L1_NEg_Conc = L1_NEg_Conc + (F.L1_NEg_1X_Conc * (perDM(currentIndex) / 100.0F))
                End If

                If AvgWhichNutrients = WhichNutrients.DynamicLevel1Values Or AvgWhichNutrients = WhichNutrients.AllValues Then
                    ' Reads the previous discounted NEm by position, so the value follows the feed
                    ' only while PrevL1NEmDiscConc is kept in the same order as Feeds.
                    modLevel1Functions.CalcL1NEConcs(F, PrevL1NEmDiscConc(currentIndex), DMI, FBW, BreedType, F.L1_per_TDN_1X, F.NDF,
                                                     L1Ses_TDN, L1Ses_MEng, L1Ses_NEm, L1Ses_NEg)

                    discL1_per_TDN += L1Ses_TDN * (perDM(currentIndex) / 100.0F)
                    discL1_MEng_Conc += L1Ses_MEng * (perDM(currentIndex) / 100.0F)
                    discL1_NEm_Conc += L1Ses_NEm * (perDM(currentIndex) / 100.0F)
                    discL1_NEg_Conc += L1Ses_NEg * (perDM(currentIndex) / 100.0F)

                    ' Written back by position for the next dynamic build.
                    PrevL1NEmDiscConc(currentIndex) = L1Ses_NEm
                End If
            Next 'F
        End If
        If AvgWhichNutrients = WhichNutrients.StaticLibraryValues Or AvgWhichNutrients = WhichNutrients.AllValues Then
            If DMratio <= 0.0F Then
                _DM = CSng(DMNOTDEFINEDVALUE)
            Else
                _DM = DMper / DMratio * 100.0F
            End If
            _CP = CP
            _EE = EE
            _NEm = NEm
            _NEg = NEg
            _Ca = Ca
            _P = TP
            _CoProduct = CoP
            _Inputted_TDN = Inputted_TDN
            _Inputted_NEm = Inputted_NEm
            _Inputted_NEg = Inputted_NEg
            _ADIP = ADIP
            _NDIP = NDIP
            _NFC = NFC
            _NDF = NDF
            _Lignin = Lignin
            _Ash = Ash
            _TFA_EE = TFA_EE
            _TFA_DM = TFA_DM
            _C12_0 = C12_0
            _C14_0 = C14_0
            _C16_0 = C16_0
            _C16_1 = C16_1
            _C18_0 = C18_0
            _C18_1_Trans = C18_1_Trans
            _C18_1_Cis = C18_1_Cis
            _C18_2 = C18_2
            _C18_3 = C18_3
            _OtherLipid = OtherLipid
            _Prot_A_ID = Prot_A_ID
            _Prot_B1_ID = Prot_B1_ID
            _Prot_B2_ID = Prot_B2_ID
            _L1_per_TDN_1X = L1_per_TDN

            _L1_MEng_1X_Conc = L1_MEng_Conc

            _L1_NEm_1X_Conc = L1_NEm_Conc
            _L1_NEg_1X_Conc = L1_NEg_Conc
        End If
        If AvgWhichNutrients = WhichNutrients.DynamicLevel1Values Or AvgWhichNutrients = WhichNutrients.AllValues Then
            _L1_per_TDN_Disc = discL1_per_TDN
            _L1_MEng_Disc_Conc = discL1_MEng_Conc
            _L1_NEm_Disc_Conc = discL1_NEm_Conc
            _L1_NEg_Disc_Conc = discL1_NEg_Conc
        End If
    End Sub
    ''' <summary>
    ''' Selects which result groups a build recomputes and overwrites. The group not selected keeps
    ''' its earlier values.
    ''' </summary>
    Public Enum WhichNutrients
        StaticLibraryValues 'Only values from the library file for the feeds in the recipe
        DynamicLevel1Values 'Only the values with discounting for the feeds in the recipe
        AllValues 'Both types of values
    End Enum
    ''' <summary>
    ''' Sum of the dry-matter shares. It is about 100 after a normalizing call, can exceed 100 after
    ''' AddFeeds_w_perDMs merges shares, and is 0 for an empty recipe.
    ''' </summary>
    Public ReadOnly Property perDMTotal As Single
        Get
            Dim Total As Single = 0.0F

            If _perDM.Count >= 1 Then
                For Index As Integer = 0 To _perDM.Count - 1
                    Total += perDM(Index)
                Next
            End If

            Return Total
        End Get
    End Property
    ''' <summary>
    ''' Sum of the as-fed shares. It is about 100 after ReDefine_perAF_from_perDM unless every
    ''' as-fed amount was 0, and it is 0 while the list is empty.
    ''' </summary>
    Public ReadOnly Property perAFTotal As Single
        Get
            Dim Total As Single = 0.0F

            If _perAsFed.Count >= 1 Then
                For Index As Integer = 0 To _perAsFed.Count - 1
                    Total += perAsFed(Index)
                Next
            End If

            Return Total
        End Get
    End Property
End Class
