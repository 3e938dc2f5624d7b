''' <summary>
''' A recipe scaled by a total dry matter amount. Per-ingredient dry matter, as-fed amounts and
''' costs are derived from the recipe's percentages and this total.
''' </summary>
Public Class clsRation
    ''' <summary>
    ''' The See <see cref="clsRecipe"/> that is at the basis of this ration.
    ''' </summary>
    Private _Recipe As clsRecipe

    ''' <summary>
    ''' The total dry matter fed that describes the scale or size of this ration. In the class
    ''' methods, this parameter is used to calculate the pounds of each feed ingredient that are fed.
    ''' From this, the as-fed ration can be calculated.
    ''' </summary>
    Private _TotalDMFed As Single

    ''' <summary>
    ''' The See <see cref="clsRecipe"/> that is at the basis of this ration.
    ''' </summary>
    Public Property Recipe() As clsRecipe

        Get
            Return _Recipe
        End Get

        Set(value As clsRecipe)
            ' Reads value.Name, so assigning Nothing throws. To clear the recipe, set _Recipe
            ' directly, as the constructors do.
            _Recipe = New clsRecipe(value, value.Name)
        End Set

    End Property

    ''' <summary>
    ''' The total dry matter fed that describes the scale or size of this ration. In the class
    ''' methods, this parameter is used to calculate the pounds of each feed ingredient that are fed.
    ''' From this, the as-fed ration can be calculated.
    ''' </summary>
    Public Property TotalDMFed() As Single

        Get
            Return _TotalDMFed
        End Get

        Set(value As Single)
            _TotalDMFed = value
        End Set

    End Property

#Region "ArrayList Mapped Properties"
    ''' <summary>
    ''' Property accessor to get the list of feed ingredient names, as pulled from the
    ''' <see cref="Recipe"/> object.
    ''' </summary>
    ''' <value>
    ''' An <see cref="ArrayList"/> object of names and respective objects of feed ingredients that
    ''' are part of the ration.
    ''' </value>
    ''' <returns>
    ''' Returns an <see cref="ArrayList"/> object of names and respective objects of feed ingredients
    ''' that are part of the ration.
    ''' </returns>
    Public ReadOnly Property Feeds As ArrayList
        Get
            ' Returns Nothing rather than an empty list when there is no recipe or it has no
            ' feeds, so callers must test for Nothing.
            If Recipe Is Nothing OrElse Recipe.Feeds.Count <= 0 Then Return Nothing
            Return Recipe.Feeds
        End Get
    End Property

    ''' <summary>
    ''' Accessor for getting the feed at the x-th element of the Feeds, as pulled from the
    ''' _Recipe.
    ''' </summary>
    ''' <param name="x">The x-th element of the _Recipe's Feeds <see cref="Dictionary"/></param>
    ''' <returns>The feed object <see cref="clsFeed"/> at the x-th element of the Feeds,
    ''' or nothing if themselves or their values are nothing</returns>
    ''' <remarks>Returns a feed ingredient <see cref="clsFeed"/> from the Feeds list, given an
    ''' index number to the list. The list is pulled from the _Recipe.
    ''' The index is the same as the order that they appear on a human-readable list, i.e., the x-th
    ''' feed is numbered "x" not "x-1" as shown in many list methods.</remarks>
    Public ReadOnly Property Feeds(x As Integer) As Object
        Get
            If _Recipe IsNot Nothing Then
                If _Recipe.Feeds.Count > 0 Then
                    ' x is handed to the recipe's indexer unchanged. The loops in this class pass
                    ' 0 to Count - 1.
                    Return _Recipe(x)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Accessor for getting the feed at the given FeedID, as pulled from the _Recipe.
    ''' </summary>
    ''' <param name="FeedID">The desired ingredient's FeedID as a string</param>
    ''' <returns>The feed object <see cref="clsFeed"/> with the given FeedID,
    ''' or nothing if themselves or their values are nothing</returns>
    Public ReadOnly Property Feeds(FeedID As String) As Object
        Get
            If Recipe IsNot Nothing AndAlso Recipe.Feeds.Count > 0 Then
                Return Recipe(FeedID)
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the number of feed ingredients in the ration.
    ''' </summary>
    Public ReadOnly Property NumFeeds() As Integer
        Get
            ' A Nothing Feeds list gives 0, so an empty or missing recipe counts as zero feeds.
            If Feeds IsNot Nothing Then
                Return Feeds.Count
            Else
                Return 0
            End If
        End Get
    End Property

#End Region

#Region "Calculated Properties"
    ''' <summary>
    ''' A Boolean expression used to evaluate whether a given FeedID key is in the list of feed
    ''' ingredients. Returns TRUE if the named ingredient is in the list; Returns FALSE otherwise.
    ''' </summary>
    ''' <param name="FeedID">The ingredient in question.</param>
    ''' <returns>A Boolean TRUE/FALSE evaluation of whether the named ingredient is part of the
    ''' ration.</returns>
    Public ReadOnly Property ContainsFeedID(FeedID As String) As Boolean
        Get
            ' Relies on the recipe's FeedID lookup returning Nothing for an absent ID. It is also
            ' Nothing when there is no recipe.
            If Feeds(FeedID) IsNot Nothing Then ' would be Nothing if it was not found
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the number of pounds of dry matter in the diet. Units of pounds DMB. Calculated as
    ''' the _Recipe.perDM percentage of the Total_DMFed amount.
    ''' </summary>
    ''' <param name="x">The x-th element of the _Recipe's Feeds <see cref="Dictionary"/></param>
    ''' <returns>The total dry matter fed of the selected element, in pounds</returns>
    Public ReadOnly Property DMFed(x As Integer) As Single
        Get
            ' Dry matter is the recipe percentage times the total. For example, perDM 40 and
            ' TotalDMFed 20 give 8 lb. This throws when Recipe is Nothing.
            Return Recipe.perDM(x) / 100 * TotalDMFed
        End Get
    End Property
    ''' <summary>
    ''' Returns the number of pounds of dry matter in the diet. Units of pounds DMB. Calculated as
    ''' the _Recipe.perDM percentage of the Total_DMFed amount.
    ''' </summary>
    ''' <param name="FeedID">The FeedID of the desired element as string</param>
    ''' <returns>The total dry matter fed of the named element, in pounds</returns>
    Public ReadOnly Property DMFed(FeedID As String) As Single
        Get
            Return Recipe.perDM(FeedID) / 100 * TotalDMFed
        End Get
    End Property

    ''' <summary>
    ''' As Fed amount of a single feed ingredient, after accounting for dry matter level. Units of
    ''' pounds as fed. DMFed divided by the DM % of that feed.
    ''' </summary>
    ''' <param name="x">The x-th element of the _Recipe's Feeds <see cref="Dictionary"/></param>
    ''' <returns>The total as-fed amount of the selected element, in pounds</returns>
    Public ReadOnly Property AsFed(x As Integer) As Single
        Get
            ' A DM of 0 or less returns 0 instead of dividing by zero. Such an ingredient then
            ' adds nothing to TotalAsFed or its cost. For example, 8 lb DM at 88% DM gives about
            ' 9.09 lb as fed.
            If CType(Feeds(x), clsFeed).DM > 0 Then
                Return DMFed(x) / (CType(Feeds(x), clsFeed).DM / 100)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' As Fed amount of a single feed ingredient, after accounting for dry matter level. Units of
    ''' pounds as fed. DMFed divided by the DM % of that feed.
    ''' </summary>
    ''' <param name="FeedID">The FeedID of the desired element as string</param>
    ''' <returns>The total as-fed amount of the named element, in pounds</returns>
    Public ReadOnly Property AsFed(FeedID As String) As Single
        Get
            ' FeedID must be in the recipe. Otherwise Feeds(FeedID) is Nothing and reading DM
            ' throws.
            If CType(Feeds(FeedID), clsFeed).DM > 0 Then
                Return DMFed(FeedID) / (CType(Feeds(FeedID), clsFeed).DM / 100)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the total as-fed amount in the diet. DM% of the whole diet. Units of pounds as fed.
    ''' Calculated as the sum of AsFed.
    ''' </summary>
    ''' <returns>The total as-fed amount of the all elements, in pounds</returns>
    Public ReadOnly Property TotalAsFed() As Single
        Get
            Dim sum As Single = 0
            ' Gives 0 when there is no recipe or the recipe has no feeds.
            If Feeds IsNot Nothing AndAlso Feeds.Count > 0 Then
                For i As Integer = 0 To Feeds.Count - 1
                    sum += AsFed(i)
                Next i
            End If
            Return sum
        End Get
    End Property

    ''' <summary>
    ''' The cost per day of a single feed ingredient considering as-fed. Units of $ as fed. AsFed,
    ''' converted to tons and multiplied by the price.
    ''' </summary>
    ''' <param name="x">The x-th element of the _Recipe's Feeds <see cref="Dictionary"/></param>
    ''' <returns>The total cost of the selected element, in dollars</returns>
    Public ReadOnly Property Cost(x As Integer) As Single
        Get
            ' Cost is AsFed × WorkingPrice / 1000. For example, 10 lb at a working price of 200
            ' gives 2.0.
            Return AsFed(x) * CType(Feeds(x), clsFeed).WorkingPrice / 1000
        End Get
    End Property

    ''' <summary>
    ''' The cost per day of a single feed ingredient considering as-fed. Units of $ as fed. AsFed,
    ''' converted to tons and multiplied by the price.
    ''' </summary>
    ''' <param name="FeedID">The FeedID of the desired element as string</param>
    ''' <returns>The total cost of the named element, in dollars</returns>
    Public ReadOnly Property Cost(FeedID As String) As Single
        Get
            Return AsFed(FeedID) * CType(Feeds(FeedID), clsFeed).WorkingPrice / 1000
        End Get
    End Property

    ''' <summary>
    ''' Returns the total cost of the diet in dollars. Sum of the Costs.
    ''' </summary>
    ''' <returns>The total cost of all elements, in dollars</returns>
    Public ReadOnly Property TotalCost() As Single
        Get
            Dim sum As Single = 0
            ' Unlike TotalAsFed, this has no Nothing check, so the ration must have a recipe with
            ' at least one feed.
            For ik As Integer = 0 To Feeds.Count - 1
                sum += Cost(ik)
            Next ik
            Return sum
        End Get
    End Property

    ''' <summary>
    ''' Returns the total cost of the diet on a dollars per ton as fed basis. Total cost divided by
    ''' Total_AsFed.
    ''' </summary>
    ''' <returns>The total ration cost in dollars per ton, as-fed basis.</returns>
    Public ReadOnly Property TotalCostPerTon() As Single
        Get
            ' With TotalAsFed 0 the Single division yields Infinity or NaN rather than an
            ' exception. For example, cost 5 over 25 lb as fed gives 200.
            Return TotalCost * (1 / TotalAsFed) * 1000
        End Get
    End Property

    ''' <summary>
    ''' Returns the total cost of the diet, given that it is fed from a purchased ration. The sum of
    ''' the costs of all feeds that are considered purchased in the ration.
    ''' </summary>
    ''' <returns>The total ration cost in dollars that are listed as a purchased feed.</returns>
    Public ReadOnly Property TotalPurchasedCost() As Single
        Get
            Dim sum As Single = 0
            For ik As Integer = 0 To Feeds.Count - 1
                ' Only feeds flagged Purchased are counted. Others add nothing.
                If CType(Feeds(ik), clsFeed).Purchased Then
                    sum += Cost(ik)
                End If
            Next ik
            Return sum
        End Get
    End Property

    ''' <summary>
    ''' Returns the Singleton feeds <see cref="Dictionary"/> <String, <see cref="clsFeed"/>>
    ''' </summary>
    ''' <returns>The Singleton feeds <see cref="Dictionary"/> <String, <see cref="clsFeed"/>></returns>
    Public ReadOnly Property SingletonFeeds() As Dictionary(Of String, clsFeed)
        Get
            Return Get_Singleton_Feeds()
        End Get
    End Property

    ''' <summary>
    ''' Returns the dry matter fed of the feed at FeedID as generated by the Get_Singleton_DMFed function.
    ''' </summary>
    ''' <returns>The dry matter fed of the singleton feed</returns>
    Public ReadOnly Property SingletonDMFed(FeedID As String) As Single
        Get
            Return Get_Singleton_DMFed(FeedID)
        End Get
    End Property

    ''' <summary>
    ''' The total dry matter percentage of the ration. Total_DMFed divided by Total_AsFed, * 100.
    ''' </summary>
    ''' <returns>The total dry matter percentage of the whole diet</returns>
    Public ReadOnly Property Total_DM_per As Single
        Get
            ' This also yields Infinity or NaN when TotalAsFed is 0. For example, 20 lb DM over 25
            ' lb as fed gives 80.
            Return TotalDMFed / TotalAsFed * 100
        End Get
    End Property

#End Region

#Region "Constructors"
    ''' <summary>
    ''' The default constructor, for creating a completely empty ration and setting the total
    ''' DMFed to 0.
    ''' </summary>
    Public Sub New()
        _Recipe = Nothing
        TotalDMFed = 0
    End Sub

    ''' <summary>
    ''' The constructor for creating an empty ration and setting the total DMFed to the input value
    ''' </summary>
    Public Sub New(TotalDMFed As Single)
        _Recipe = Nothing
        Me.TotalDMFed = TotalDMFed
    End Sub

    ''' <summary>
    ''' The constructor for creating a ration given only a recipe and total DMFed. This constructor
    ''' assigns the values given to this ration, and does not create a copy. The copy function is
    ''' performed in the clsRecipe called by this function.
    ''' </summary>
    Public Sub New(Recipe As clsRecipe, TotalDMFed As Single)
        If Recipe IsNot Nothing Then
            Me.Recipe = New clsRecipe(Recipe, Recipe.Name)  ' create a copy of the existing recipe object!
        Else
            ' Nothing is stored directly because the Recipe setter would read Name from it and
            ' throw.
            _Recipe = Nothing
        End If
        Me.TotalDMFed = TotalDMFed
    End Sub

    ''' <summary>
    ''' The constructor for creating a new ration object given an existing ration object. This
    ''' constructor creates a copy of the existing object and assigns it to the new one. The copy
    ''' function is performed in the clsRecipe called by this function.
    ''' </summary>
    ''' <param name="ExistingRation">An existing ration object to copy.</param>
    Public Sub New(ExistingRation As clsRation)
        ' ExistingRation must not be Nothing.
        With ExistingRation
            'the following is a copy every time with no links to original
            If .Recipe IsNot Nothing Then
                Recipe = New clsRecipe(.Recipe, .Recipe.Name)
            Else
                _Recipe = Nothing
            End If
            TotalDMFed = .TotalDMFed
        End With
    End Sub

    ''' <summary>
    ''' The constructor for creating a new ration object given a recipe name <see cref="String"/>,
    ''' a feed ingredient list as an ArrayList, and values of DMJalnenex as a
    ''' <see cref="List(Of Single)"/> <Single>. All values are assigned directly to the new
    ''' object without a copy.
    ''' </summary>
    Public Sub New(RecipeName As String,
                   Feeds As ArrayList,
                   DMamts As List(Of Single))

        ' TotalDMFed becomes the sum of DMamts. For example, 12 and 6 give 18. An empty list gives
        ' 0, and a Nothing list throws.
        Dim sum As Single = 0
        If DMamts.Count > 0 Then
            For j As Integer = 0 To DMamts.Count - 1
                sum += DMamts(j)
            Next j
        End If
        ' now set the values for the object created...
        Me.Recipe = New clsRecipe(RecipeName, Feeds, DMamts, "")
        Me.TotalDMFed = sum

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' A routine that (given a ration Recipe object) returns a <see cref="Dictionary(Of String, clsFeed)"/>
    ''' <String, <see cref="clsFeed"/>> of feed ingredients (in singleton type form) and a name
    ''' (<see cref="String"/>), where a singleton is defined to be a single feed ingredient that
    ''' appears multiple times in a recipe, i.e, "Corn, SGF" appearing twice with dry matter weights
    ''' 1000 and 800 is converted to "Corn, SGF" = 1800.
    ''' </summary>
    Public Function Get_Singleton_Feeds() As Dictionary(Of String, clsFeed)

        Dim r As Dictionary(Of String, clsFeed)  ' define return object

        ' first create list of singletons...
        r = New Dictionary(Of String, clsFeed)
        Dim Feed As clsFeed
        Dim ID As String
        ' Returns an empty dictionary, not Nothing, when there is no recipe or it has no feeds.
        If _Recipe IsNot Nothing AndAlso Recipe.Feeds.Count > 0 Then
            For i As Integer = 0 To Feeds.Count - 1
                ' Entries that are not clsFeed are skipped.
                If TypeOf Feeds(i) Is clsFeed Then
                    Feed = CType(Feeds(i), clsFeed)
                    ID = Feed.ID
                    ' The first occurrence of each ID is kept and later duplicates are ignored, so
                    ' each ID appears once with the object of its first row.
                    If Not r.ContainsKey(ID) Then r.Add(ID, Feed)
                End If
            Next i
        End If
        Return r

    End Function

    ''' <summary>
    ''' Creates the singleton dry matter weights dictionary from the output of another function
    ''' <see cref="Get_Singleton_Feeds()"/>, and the resulting dictionary is returned.
    ''' </summary>
    ''' <returns>The dictionary <see cref="Dictionary(Of String, Single)"/><string, single>
    ''' of singleton dry matter amounts </returns>
    ''' <remarks>Fine point: I don't like the duplicating code of finding both the feeds and the
    ''' amounts, but the control structure of both required and the inter-relationships is complicated
    ''' enough that it's the easiest to manage this way. There may be a simplification eventually
    ''' that can better utilize the data structures.</remarks>
    Public Function Get_Singleton_DMamts() As Dictionary(Of String, Single)
        Dim DM As New Dictionary(Of String, Single)
        Dim FeedID As String
        ' Keys come from a dictionary, so each ID is unique and Add cannot hit a duplicate.
        For Each FeedID In Get_Singleton_Feeds().Keys
            DM.Add(FeedID, Get_Singleton_DMFed(FeedID))
        Next
        Return DM
    End Function

    ''' <summary>
    ''' Creates the singleton dry matter weights dictionary from the given
    ''' singleton dictionary, which prevents one dictionary reference.
    ''' </summary>
    ''' <param name="SingletonFeeds">A
    ''' See <see cref="Dictionary(Of String, clsFeed)"/> for input of singleton feed weights</param>
    '''<returns>The dictionary <see cref="Dictionary(Of String, Single)"/><string, single>
    ''' of singleton dry matter amounts </returns>
    Public Function Get_Singleton_DMamts(SingletonFeeds As Dictionary(Of String, clsFeed)) As Dictionary(Of String, Single)
        Dim DM As New Dictionary(Of String, Single)
        Dim FeedID As String
        ' SingletonFeeds must not be Nothing. Amounts are read from this ration's recipe by ID, so
        ' an ID absent from the recipe gets 0.
        For Each FeedID In SingletonFeeds.Keys
            DM.Add(FeedID, Get_Singleton_DMFed(FeedID))
        Next
        Return DM
    End Function

    ''' <summary>
    ''' Creates both the singleton feeds and dry matter weights dictionaries from the given
    ''' dictionaries, which prevents one dictionary reference.
    ''' </summary>
    ''' <param name="SingletonFeeds">A
    ''' See <see cref="Dictionary(Of String, clsFeed)"/> for input of singleton feed weights</param>
    ''' <param name="SingletonDMamts">A
    ''' See <see cref="Dictionary(Of String, Single)"/> for input of singleton dry matter weights</param>
    Public Sub Get_Singleton_Values(ByRef SingletonFeeds As Dictionary(Of String, clsFeed),
                                    ByRef SingletonDMamts As Dictionary(Of String, Single))
        ' The feeds are built first so the amounts can reuse that dictionary instead of walking
        ' the recipe a second time.
        SingletonFeeds = Get_Singleton_Feeds()
        SingletonDMamts = Get_Singleton_DMamts(SingletonFeeds)
    End Sub

    ''' <summary>
    ''' Returns the amount of dry matter of a Singleton feed fed, given that a singleton feed falls
    ''' on that row. It works given either a hit cell or a calculated row, considering the situation.
    ''' Based on the %DM of the feed associated with the singleton property. This function must be
    ''' recalled when the singleton feed amounts change, otherwise errors will result.
    ''' </summary>
    Public Function Get_Singleton_DMFed(FeedID As String) As Single

        ' Returns 0 when FeedID is not in the recipe. Otherwise it returns DMFed for that ID,
        ' which is whatever Recipe.perDM(FeedID) gives scaled by TotalDMFed.
        Dim totalDM As Single = 0     ' init. return value

        ' find all rows containing this feed...
        If Recipe(FeedID) IsNot Nothing Then totalDM += DMFed(FeedID)
        Return totalDM

    End Function


    ''' <summary>
    ''' Edit the DM amount fed to an existing value, and adjust the total_DMFed amount accordingly.
    ''' Must be used instead of directly assigning a new DM amount to the IngredDM value.
    ''' </summary>
    ''' <param name="FeedID">The FeedID of the desired element as string</param>
    ''' <param name="org_DMamt">The original dry matter amount</param>
    ''' <param name="new_DMamt">The new dry matter amount</param>
    ''' <param name="Formulator">The name of the Formulator</param>
    ''' <remarks>This function is used to modify the AF and DM fed amounts, and the current
    ''' class formulator.</remarks>
    Public Sub Edit_DM_Amount(FeedID As String,
                              org_DMamt As Single,
                              new_DMamt As Single,
                              Formulator As String)

        ' first figure out the change in DM Fed
        Dim delta_DM As Single = new_DMamt - org_DMamt

        ' next adjust the recipe object
        _Recipe.Edit_DM_Amount(FeedID, new_DMamt, _TotalDMFed)

        ' now adjust the ration objects...
        _TotalDMFed += delta_DM
        ' The recipe edit above was handed the total from before this change, and delta_DM is
        ' added to _TotalDMFed only afterwards. For example, total 20 with org 5 and new 7 becomes
        ' 22. org_DMamt must equal the current amount, or the total drifts from the sum of the
        ' ingredients.
        _Recipe.Formulator = Formulator
        ' Stores the date only. It is formatted as a short date in the current culture and parsed
        ' back, so the time of day is dropped.
        _Recipe.DateLastEdited = CStr(CDate(Now().ToShortDateString))

    End Sub

    ''' <summary>
    ''' Edit the AF amount fed to an existing value, and adjust the total_DMFed amount accordingly.
    ''' Must be used instead of directly assigning a new DM amount to the IngredAF value.
    ''' </summary>
    ''' <param name="FeedID">The FeedID of the desired element as string</param>
    ''' <param name="org_AFamt">The original as-fed amount</param>
    ''' <param name="new_AFamt">The new as-fed amount</param>
    ''' <param name="Formulator">The name of the Formulator</param>
    ''' <remarks>This function is used to modify the AF and DM fed amounts, and the current
    ''' class formulator.</remarks>
    Public Sub Edit_AF_Amount(FeedID As String,
                              org_AFamt As Single,
                              new_AFamt As Single,
                              Formulator As String)

        ' first figure out the change in AF Fed
        Dim delta_DM As Single
        ' The dry matter change is the as-fed change times the feed's DM fraction. For example, 10
        ' to 12 lb at 88% DM gives 1.76 lb. If FeedID is not a clsFeed in the recipe, delta_DM
        ' stays 0 and the total is unchanged, although the recipe edit still runs.
        If TypeOf _Recipe(FeedID) Is clsFeed Then
            Dim feed_dm_perc As Single = CType(_Recipe(FeedID), clsFeed).DM / 100
            delta_DM = (new_AFamt - org_AFamt) * feed_dm_perc
        End If

        ' next adjust the recipe object
        _Recipe.Edit_AF_Amount(FeedID, new_AFamt, _TotalDMFed)

        ' now adjust the ration objects...
        _TotalDMFed += delta_DM
        ' As in Edit_DM_Amount, the recipe received the total before delta_DM was added, and
        ' org_AFamt must match the current as-fed amount.
        _Recipe.Formulator = Formulator
        _Recipe.DateLastEdited = CStr(CDate(Now().ToShortDateString))

    End Sub

#End Region

End Class
