' Loads feeds, recipes and recipe amounts from a SQLite database into lists of clsFeed and
' clsRecipe objects. Each Fill function opens the connection, builds a query from a GetWhat string
' and an optional sort order, fills a DataTable through a SQLiteDataAdapter, then copies each row
' into a new object, substituting a default for every DBNull column. FillRecipes builds each
' recipe in stages: it calls FillFeeds in "GetOneRecipe" mode to attach the recipe's feeds, then
' FillRecipePerDMs for the per-DM amounts and recipe-feed IDs, then ReDefine_perAF_from_perDM.
' SQLite errors are reported in a message box instead of being rethrown. GetOneCellFromTable is a
' standalone helper that reads one cell from an existing table.
Option Explicit On
Imports System.IO.File
Imports Microsoft.Win32

Partial Module modMain

#Region "Global Variables"


#End Region

    ''' <summary>
    ''' Returns an empty list for an unrecognised GetWhat or when no rows match. On a
    ''' SQLiteException it returns a single "Empty Feed" placeholder instead. Only SQLiteException
    ''' is caught, so a missing column or a failed conversion in the row mapping propagates to the
    ''' caller.
    ''' </summary>
    Public Function FillFeeds(ByVal FeedID As Long, ByVal FeedName As String, _
                              ByVal Source As String, _
                              ByVal SourceID As String, _
                              ByVal Mill_ID As String, _
                              ByVal RecipeID As Long, ByVal RecipeName As String, _
                              ByVal GetWhat As String, _
                              Optional ByVal SortOrder As DBSortOrder = DBSortOrder.None) _
                              As List(Of clsFeed)
            'A single feed or all are retrieved from the database, depending on the input.

            Dim SQL As String = ""
            ' Parameters are added only for the name-based lookups. For the ID and all-feeds
            ' queries the list stays empty, and the AddRange below adds nothing.
            Dim SQLParams As New List(Of SQLite.SQLiteParameter)
            Dim InstanceDataTable As New DataTable
            Dim InstanceDataAdapter As SQLite.SQLiteDataAdapter
            Dim InstanceCount As Integer
            Dim InstanceRow As DataRow
            Dim row As Integer

            Dim listFeeds As New List(Of clsFeed)

            Try
                ' Runs before the query is built because the adapter below is constructed on
                ' SQLConn.
                OpenSQLConnectionWithPW("", "")

                'The SortOrder parameter, if provided, adds additional sort criteria to the
                'SQL query.

                Dim SortString As String = ""
                ' Every SortString ends the statement with its own semicolon. Date and LastUpdate
                ' orders both sort on LastUpdateDate, and None falls to Case Else, giving a bare
                ' ";". GetOneFeed never appends SortString, so a sort order has no effect in that
                ' mode.
                Select Case SortOrder
                    Case DBSortOrder.DateAscending, DBSortOrder.LastUpdateAscending
                        SortString = " ORDER BY LastUpdateDate;"
                    Case DBSortOrder.DateDescending, DBSortOrder.LastUpdateDescending
                        SortString = " ORDER BY LastUpdateDate DESC;"
                    Case DBSortOrder.NameAscending
                        SortString = " ORDER BY FeedName;"
                    Case DBSortOrder.NameDescending
                        SortString = " ORDER BY FeedName DESC;"
                    Case DBSortOrder.PriceAscending
                        SortString = " ORDER BY WorkingPrice;"
                    Case DBSortOrder.PriceDescending
                        SortString = " ORDER BY WorkingPrice DESC;"
                    Case DBSortOrder.FeedTypeThenNameAscending
                        SortString = " ORDER BY FeedType, FeedName;"
                    Case DBSortOrder.FeedTypeThenNameDescending
                        ' DESC binds only to FeedName, so feed types still come in ascending order
                        ' and names descend within each type.
                        SortString = " ORDER BY FeedType, FeedName DESC;"
                    Case Else
                        SortString = ";"
                End Select

                ' GetWhat must be one of the exact literal strings below; anything else leaves SQL
                ' empty and returns before any query runs.
                Select Case GetWhat
                'Depending on what is being asked for, this query either retrieves a Feed or all Feeds.
                    Case "GetOneFeed"
                        'This query retrieves a Feed from the database using either the unique
                        'FeedID or the combination of FeedName, Source, SourceID, and Mill_ID.
                        If FeedID > 0 Then
                            ' FeedID is a Long, so CStr yields only digits and can be concatenated
                            ' directly. A FeedID of 0 or less switches to the name-based lookup.
                            SQL = "SELECT * FROM FeedData WHERE FeedID=" & CStr(FeedID) & ";"
                        Else
                            ' All four fields must match. If several rows share the same four
                            ' values, each becomes its own entry in the returned list.
                            SQL = "SELECT * FROM FeedData WHERE FeedName=@FeedName" & _
                                  " AND Source=@Source AND SourceID=@SourceID" & _
                                  " AND Mill_ID=@Mill_ID;"
                            SQLParams.Add(New SQLite.SQLiteParameter("@FeedName", FeedName))
                            SQLParams.Add(New SQLite.SQLiteParameter("@Source", Source))
                            SQLParams.Add(New SQLite.SQLiteParameter("@SourceID", SourceID))
                            SQLParams.Add(New SQLite.SQLiteParameter("@Mill_ID", Mill_ID))
                        End If

                    Case "GetOneRecipe"
                        'This query retrieves the Feeds of a Recipe from the database using either
                        'the unique RecipeID or the RecipeName.
                        If RecipeID > 0 Then
                            ' The LEFT JOIN keeps RecipeFeeds rows whose FeedID has no FeedData
                            ' row. Their FeedData columns come back NULL, so the mapping below
                            ' produces a feed with FeedID 0, an empty name and default nutrient
                            ' values.
                            SQL = "SELECT RecipeFeeds.RecipeID, RecipeFeeds.RecipeName, " & _
                                  "FeedData.* " & _
                                  "FROM RecipeFeeds " & _
                                     "LEFT JOIN FeedData ON (RecipeFeeds.FeedID = FeedData.FeedID) " & _
                                  "WHERE RecipeID=" & CStr(RecipeID) & SortString
                        Else
                            ' The lookup is by name alone, so if two recipes share a name, the
                            ' feeds of both are returned together.
                            SQL = "SELECT RecipeFeeds.RecipeID, RecipeFeeds.RecipeName, " & _
                                  "FeedData.* " & _
                                  "FROM RecipeFeeds " & _
                                     "LEFT JOIN FeedData " & _
                                          "ON (RecipeFeeds.FeedID = FeedData.FeedID) " & _
                                  "WHERE RecipeName=@RecipeName" & SortString
                            SQLParams.Add(New SQLite.SQLiteParameter("@RecipeName", RecipeName))
                        End If

                    Case "GetAllFeeds"
                        SQL = "SELECT * FROM FeedData" & SortString

                    Case Else
                        ' An unknown request yields an empty list without touching the database.
                        Return listFeeds
                End Select

                ' FeedData.* exposes unqualified column names such as FeedID and FeedName, which
                ' the row mapping below reads with the ! operator.
                InstanceDataAdapter = New SQLite.SQLiteDataAdapter(SQL, SQLConn)
                InstanceDataAdapter.SelectCommand.Parameters.AddRange(SQLParams.ToArray())
                InstanceDataAdapter.Fill(InstanceDataTable)

                InstanceCount = InstanceDataTable.Rows.Count
                ' With no rows, the list stays empty in every mode, because the GetOneRecipe
                ' branch does nothing.
                If InstanceCount < 1 Then
                    If GetWhat = "GetOneRecipe" Then
                    End If
                Else
                    ' Each pass adds one feed and then edits it by the same index. This keeps
                    ' listFeeds(row) matched to table row row, since the list starts empty.
                    For row = 0 To InstanceCount - 1
                        listFeeds.Add(New clsFeed("Empty Feed"))

                        With listFeeds(row)
                            InstanceRow = InstanceDataTable.Rows(row)
                            ' IIf evaluates both branches, but conversion is applied only to the
                            ' value it returns, so a DBNull is replaced by the default before CLng
                            ' or CStr could fail on it.
                            .FeedID = CLng(IIf(IsDBNull(InstanceRow!FeedID), 0, InstanceRow!FeedID))
                            .Name = CStr(IIf(IsDBNull(InstanceRow!FeedName), "", InstanceRow!FeedName))
                            .Source = CStr(IIf(IsDBNull(InstanceRow!Source), "", InstanceRow!Source))
                            .SourceID = CStr(IIf(IsDBNull(InstanceRow!SourceID), "", InstanceRow!SourceID))
                            .Mill_ID = CStr(IIf(IsDBNull(InstanceRow!Mill_ID), "", InstanceRow!Mill_ID))
                            .FeedType = CStr(IIf(IsDBNull(InstanceRow!FeedType), "", InstanceRow!FeedType))
                            ' CompositeID and Password are never read from the database; every
                            ' loaded feed has them blank.
                            .CompositeID = ""
                            .VaryDM = CBool(IIf(IsDBNull(InstanceRow!VaryDM), False, InstanceRow!VaryDM))
                            .Password = ""
                            ' A missing LastUpdateDate becomes the current time, so date sorting
                            ' in the caller may place such feeds among recently updated ones.
                            .LastUpdateDate = CDate(IIf(IsDBNull(InstanceRow!LastUpdateDate), Now(), _
                                                                    InstanceRow!LastUpdateDate))
                            .Notes = CStr(IIf(IsDBNull(InstanceRow!Notes), "", InstanceRow!Notes))
                            .Price_LastUpdateDate = CDate(IIf(IsDBNull(InstanceRow!Price_LastUpdateDate), Now(), _
                                                                              InstanceRow!Price_LastUpdateDate))
                            .LastEditedBy = CStr(IIf(IsDBNull(InstanceRow!EditedBy), "", InstanceRow!EditedBy))
                            .WorkingPrice = CSng(IIf(IsDBNull(InstanceRow!WorkingPrice), 0.0, InstanceRow!WorkingPrice))
                            ' Purchased defaults to True when NULL, unlike OnFarm and Available,
                            ' which default to False.
                            .Purchased = CBool(IIf(IsDBNull(InstanceRow!Purchased), True, InstanceRow!Purchased))
                            .OnFarm = CBool(IIf(IsDBNull(InstanceRow!OnFarm), False, InstanceRow!OnFarm))
                            .Available = CBool(IIf(IsDBNull(InstanceRow!Available), False, InstanceRow!Available))
                            .Density = CSng(IIf(IsDBNull(InstanceRow!Density), 0.0, InstanceRow!Density))
                            .FeedDataSource = CStr(IIf(IsDBNull(InstanceRow!FeedDataSource), _
                                                                "", InstanceRow!FeedDataSource))
                            ' DM and Conc default to a tiny nonzero value rather than 0 when NULL.
                            .DM = CSng(IIf(IsDBNull(InstanceRow!DM), 0.0000001, InstanceRow!DM))
                            .Conc = CSng(IIf(IsDBNull(InstanceRow!Conc), 0.0000001, InstanceRow!Conc))


                            ' NEm and NEg are read from the Inputted_NEm and Inputted_NEg columns,
                            ' the same columns later copied into Inputted_NEm and Inputted_NEg, so
                            ' both pairs start with equal values.
                            .NEm = CSng(IIf(IsDBNull(InstanceRow!Inputted_NEm), 0.0, InstanceRow!Inputted_NEm))
                            .NEg = CSng(IIf(IsDBNull(InstanceRow!Inputted_NEg), 0.0, InstanceRow!Inputted_NEg))
                            .CP = CSng(IIf(IsDBNull(InstanceRow!CP), 0.0, InstanceRow!CP))
                            .EE = CSng(IIf(IsDBNull(InstanceRow!EE), 0.0, InstanceRow!EE))
                            .Ca = CSng(IIf(IsDBNull(InstanceRow!Ca), 0.0, InstanceRow!Ca))
                            .P = CSng(IIf(IsDBNull(InstanceRow!P), 0.0, InstanceRow!P))
                            .CoProduct = CSng(IIf(IsDBNull(InstanceRow!CoProduct), 0.0, InstanceRow!CoProduct))
                            .Inputted_TDN = CSng(IIf(IsDBNull(InstanceRow!Inputted_TDN), 0.0, InstanceRow!Inputted_TDN))
                            .Inputted_NEm = CSng(IIf(IsDBNull(InstanceRow!Inputted_NEm), 0.0, InstanceRow!Inputted_NEm))
                            .Inputted_NEg = CSng(IIf(IsDBNull(InstanceRow!Inputted_NEg), 0.0, InstanceRow!Inputted_NEg))


                            .ADIP = CSng(IIf(IsDBNull(InstanceRow!ADIP), 0.0, InstanceRow!ADIP))
                            .NDIP = CSng(IIf(IsDBNull(InstanceRow!NDIP), 0.0, InstanceRow!NDIP))
                            .NDF = CSng(IIf(IsDBNull(InstanceRow!NDF), 0.0, InstanceRow!NDF))
                            .Lignin = CSng(IIf(IsDBNull(InstanceRow!Lignin), 0.0, InstanceRow!Lignin))
                            .Ash = CSng(IIf(IsDBNull(InstanceRow!Ash), 0.0, InstanceRow!Ash))
                            .TFA_EE = CSng(IIf(IsDBNull(InstanceRow!TFA_EE), 0.0, InstanceRow!TFA_EE))
                            .C12_0 = CSng(IIf(IsDBNull(InstanceRow!C12_0), 0.0, InstanceRow!C12_0))
                            .C14_0 = CSng(IIf(IsDBNull(InstanceRow!C14_0), 0.0, InstanceRow!C14_0))
                            .C16_0 = CSng(IIf(IsDBNull(InstanceRow!C16_0), 0.0, InstanceRow!C16_0))
                            .C16_1 = CSng(IIf(IsDBNull(InstanceRow!C16_1), 0.0, InstanceRow!C16_1))
                            .C18_0 = CSng(IIf(IsDBNull(InstanceRow!C18_0), 0.0, InstanceRow!C18_0))
                            .C18_1_Trans = CSng(IIf(IsDBNull(InstanceRow!C18_1_Trans), 0.0, InstanceRow!C18_1_Trans))
                            .C18_1_Cis = CSng(IIf(IsDBNull(InstanceRow!C18_1_Cis), 0.0, InstanceRow!C18_1_Cis))
                            .C18_2 = CSng(IIf(IsDBNull(InstanceRow!C18_2), 0.0, InstanceRow!C18_2))
                            .C18_3 = CSng(IIf(IsDBNull(InstanceRow!C18_3), 0.0, InstanceRow!C18_3))
                            .OtherLipid = CSng(IIf(IsDBNull(InstanceRow!OtherLipid), 0.0, InstanceRow!OtherLipid))
                            ' The three protein ID columns are stored as Single values, with 0
                            ' when NULL.
                            .Prot_A_ID = CSng(IIf(IsDBNull(InstanceRow!Prot_A_ID), 0.0, InstanceRow!Prot_A_ID))
                            .Prot_B1_ID = CSng(IIf(IsDBNull(InstanceRow!Prot_B1_ID), 0.0, InstanceRow!Prot_B1_ID))
                            .Prot_B2_ID = CSng(IIf(IsDBNull(InstanceRow!Prot_B2_ID), 0.0, InstanceRow!Prot_B2_ID))
                            ' PAF defaults to 1.0 rather than 0 when NULL.
                            .PAF = CSng(IIf(IsDBNull(InstanceRow!PAF), 1.0, InstanceRow!PAF))

                        End With
                    Next row
                End If
            Catch ex As SQLite.SQLiteException
                ' The message text is passed through RM.GetString, while the window title is a
                ' fixed string.
                MessageBox.Show(RM.GetString("An error occurred when retrieving a Feed from the database.") & _
                       vbCrLf & vbCrLf & _
                       RM.GetString("The exception was:") & _
                       vbCrLf & vbCrLf & _
                       ex.Message & vbCrLf & vbCrLf & _
                       RM.GetString("Please try again."), _
                       "Error Retrieving Feed from Database", _
                       MessageBoxButtons.OK, _
                       MessageBoxIcon.Exclamation, _
                       MessageBoxDefaultButton.Button1)
                ' Any feeds mapped before the error are discarded, and the caller receives exactly
                ' one placeholder feed.
                listFeeds.Clear()
                listFeeds.Add(New clsFeed("Empty Feed"))
                Return listFeeds
            End Try

            Return listFeeds

        End Function

        ''' <summary>
        ''' Default sort is by RecipeName. Each returned recipe has its Feeds, PrevL1NEmDiscConc,
        ''' perDM and RecipeFeedID lists filled before it is returned. Like FillFeeds, an unknown
        ''' GetWhat or no matches gives an empty list, and a SQLiteException gives one blank
        ''' clsRecipe.
        ''' </summary>
        Public Function FillRecipes(ByVal RecipeID As Long, ByVal RecipeName As String, _
                                    ByVal GetWhat As String, _
                                    Optional ByVal SortOrder As DBSortOrder = DBSortOrder.NameAscending) _
                                    As List(Of clsRecipe)
            Dim SQL As String = ""
            Dim SQLParams As New List(Of SQLite.SQLiteParameter)
            Dim InstanceDataTable As New DataTable
            Dim InstanceDataAdapter As SQLite.SQLiteDataAdapter
            Dim InstanceCount As Integer
            Dim InstanceRow As DataRow
            Dim row As Integer

            Dim listRecipes As New List(Of clsRecipe)
            Dim listRecipeFeeds As New List(Of clsFeed)

            Dim SortString As String = ""
            ' Recipe sorts use recipe columns: Date maps to DateFormulated and LastUpdate to
            ' DateLastEdited. Feed-only orders such as Price or FeedType fall to Case Else and
            ' give an unordered query.
            Select Case SortOrder
                Case DBSortOrder.DateAscending
                    SortString = " ORDER BY DateFormulated;"
                Case DBSortOrder.DateDescending
                    SortString = " ORDER BY DateFormulated DESC;"
                Case DBSortOrder.NameAscending
                    SortString = " ORDER BY RecipeName;"
                Case DBSortOrder.NameDescending
                    SortString = " ORDER BY RecipeName DESC;"
                Case DBSortOrder.LastUpdateAscending
                    SortString = " ORDER BY DateLastEdited;"
                Case DBSortOrder.LastUpdateDescending
                    SortString = " ORDER BY DateLastEdited DESC;"
                Case DBSortOrder.IndexAscending
                    SortString = " ORDER BY RecipeIndex;"
                Case DBSortOrder.IndexDescending
                    SortString = " ORDER BY RecipeIndex DESC;"
                Case DBSortOrder.None
                    SortString = ";"
                Case Else
                    SortString = ";"
            End Select

            Try
                OpenSQLConnectionWithPW("", "")

                Select Case GetWhat
                    'Depending on what is being asked for, this query either retrieves a Recipe
                    'or all Recipes.
                    Case "GetOneRecipe"
                        'If RecipeID is provided, it is used to retrieve the Recipe.
                        'Otherwise, only the RecipeName is used to retrieve the Recipe.
                        If RecipeID > 0 Then
                            ' SortString is appended even for a single-ID lookup; it still
                            ' supplies the closing semicolon.
                            SQL = "SELECT * FROM Recipes WHERE RecipeID=" & CStr(RecipeID) & SortString
                        Else
                            SQL = "SELECT * FROM Recipes WHERE RecipeName=@RecipeName" & SortString
                            SQLParams.Add(New SQLite.SQLiteParameter("@RecipeName", RecipeName))
                        End If

                    Case "GetAllRecipes"
                        SQL = "SELECT * FROM Recipes" & SortString

                    Case Else

                        ' An unknown request returns an empty list without querying.
                        Return listRecipes
                End Select

                ' The same adapter pattern as in FillFeeds; the parameter list is empty except in
                ' the by-name lookup.
                InstanceDataAdapter = New SQLite.SQLiteDataAdapter(SQL, SQLConn)
                InstanceDataAdapter.SelectCommand.Parameters.AddRange(SQLParams.ToArray())
                InstanceDataAdapter.Fill(InstanceDataTable)

                InstanceCount = InstanceDataTable.Rows.Count
                If InstanceCount < 1 Then
                    'No Recipe was found.
                Else
                    For row = 0 To InstanceCount - 1
                        listRecipes.Add(New clsRecipe)

                        With listRecipes(row)
                            InstanceRow = InstanceDataTable.Rows(row)
                            .RecipeID = CLng(IIf(IsDBNull(InstanceRow!RecipeID), _
                                                 0, InstanceRow!RecipeID))
                            .Name = CStr(IIf(IsDBNull(InstanceRow!RecipeName), _
                                                    "", InstanceRow!RecipeName))
                            .Formulator = CStr(IIf(IsDBNull(InstanceRow!Formulator), _
                                                   "", InstanceRow!Formulator))
                            ' Missing dates fall back to DefaultDate here, whereas FillFeeds uses
                            ' Now() for missing feed dates.
                            .DateFormulated = CDate(IIf(IsDBNull(InstanceRow!DateFormulated), _
                                                        DefaultDate, InstanceRow!DateFormulated))
                            .DateLastEdited = CDate(IIf(IsDBNull(InstanceRow!DateLastEdited), _
                                                        DefaultDate, InstanceRow!DateLastEdited))
                            .Notes = CStr(IIf(IsDBNull(InstanceRow!Notes), _
                                              "", InstanceRow!Notes))
                            .RecipeIndex = CInt(IIf(IsDBNull(InstanceRow!RecipeIndex), _
                                                 0, InstanceRow!RecipeIndex))

                            listRecipeFeeds = New List(Of clsFeed)
                            ' FeedID 0 and blank identity fields leave only RecipeID and Name in
                            ' play. A positive RecipeID selects the feeds by ID, otherwise by
                            ' name. No SortOrder is passed, so FeedData rows come back with no
                            ' ORDER BY. If that inner call hits a SQLite error, its "Empty Feed"
                            ' placeholder is added to the recipe as an ordinary feed.
                            listRecipeFeeds = FillFeeds(0, "", "", "", "", .RecipeID, .Name, "GetOneRecipe")

                            ' This holds the last index, not the count, so an empty feed list
                            ' gives -1 and the loop below is skipped.
                            Dim RecipeFeedCount As Integer = listRecipeFeeds.Count() - 1
                            Dim RecipeFeed As Integer
                            For RecipeFeed = 0 To RecipeFeedCount
                                .Feeds.Add(listRecipeFeeds.Item(RecipeFeed))
                                ' One zero is added per feed, keeping PrevL1NEmDiscConc the same
                                ' length as Feeds and aligned with it index for index.
                                .PrevL1NEmDiscConc.Add(0.0F)
                            Next RecipeFeed

                            ' The recipe's own RecipeFeedID list is passed ByRef and appended to,
                            ' while the returned list becomes perDM. Entry i of each comes from
                            ' the same RecipeFeeds row. Both this query and the FillFeeds query
                            ' filter RecipeFeeds the same way, and neither specifies ORDER BY.
                            .perDM = FillRecipePerDMs(.RecipeID, .Name, .RecipeFeedID)

                            ' Runs only after Feeds and perDM are both populated for this recipe.
                            .ReDefine_perAF_from_perDM(0.0F)
                        End With

                    Next row
                End If
            Catch ex As SQLite.SQLiteException
                MessageBox.Show(RM.GetString("An error occurred when retrieving a Recipe from the database.") & _
                       vbCrLf & vbCrLf & _
                       RM.GetString("The exception was:") & _
                       vbCrLf & vbCrLf & _
                       ex.Message & vbCrLf & vbCrLf & _
                       RM.GetString("Please try again."), _
                       "Error Retrieving Recipe from Database", _
                       MessageBoxButtons.OK, _
                       MessageBoxIcon.Exclamation, _
                       MessageBoxDefaultButton.Button1)
                ' Recipes mapped before the error are dropped, and one blank clsRecipe is returned
                ' in their place.
                listRecipes.Clear()
                listRecipes.Add(New clsRecipe)
                Return listRecipes
            End Try

            Return listRecipes

        End Function

        ''' <summary>
        ''' Returns perDM values and appends the matching RecipeFeedID values to the caller's list,
        ''' one pair per RecipeFeeds row. On a SQLiteException it returns whatever perDMs were
        ''' collected so far, usually none, rather than a placeholder. Existing entries in
        ''' RecipeFeedID are not cleared first.
        ''' </summary>
        Public Function FillRecipePerDMs(ByVal RecipeID As Long, ByVal RecipeName As String, ByRef RecipeFeedID As List(Of Long)) As List(Of Single)

            'Gets a list of perDM values for the Recipe specified by the ID and name provided.

            Dim SQL As String = ""
            Dim SQLParams As New List(Of SQLite.SQLiteParameter)
            Dim InstanceDataTable As New DataTable
            Dim InstanceDataAdapter As SQLite.SQLiteDataAdapter
            Dim InstanceCount As Integer
            Dim InstanceRow As DataRow
            Dim row As Integer

            Dim recipeFeedIDValue As Long
            Dim perDMvalue As Single
            Dim perDMs As New List(Of Single)


            Try
                OpenSQLConnectionWithPW("", "")

                'The DB Retrieval query depends on which IDs are provided.

                If RecipeID > 0 Then
                    ' The lookup is by ID when RecipeID is positive, otherwise by name, mirroring
                    ' the choice FillFeeds makes for the same recipe.
                    SQL = "SELECT RecipeFeedID, perDM FROM RecipeFeeds " & _
                          "WHERE RecipeID=" & CStr(RecipeID) & ";"
                Else
                    SQL = "SELECT RecipeFeedID, perDM FROM RecipeFeeds " & _
                          "WHERE RecipeName=@RecipeName;"
                    SQLParams.Add(New SQLite.SQLiteParameter("@RecipeName", RecipeName))
                End If

                InstanceDataAdapter = New SQLite.SQLiteDataAdapter(SQL, SQLConn)
                InstanceDataAdapter.SelectCommand.Parameters.AddRange(SQLParams.ToArray())
                InstanceDataAdapter.Fill(InstanceDataTable)

                'Collect the perDMs for each RecipeFeed of this Recipe
                InstanceCount = InstanceDataTable.Rows.Count

                ' An empty result leaves both lists unchanged and returns an empty perDMs.
                For row = 0 To InstanceCount - 1

                    InstanceRow = InstanceDataTable.Rows(row)
                    ' A NULL RecipeFeedID is recorded as 0 and a NULL perDM as 0, so both lists
                    ' still gain exactly one entry for every row.
                    recipeFeedIDValue = CLng(IIf(IsDBNull(InstanceRow!RecipeFeedID), _
                                            0, InstanceRow!RecipeFeedID))
                    RecipeFeedID.Add(recipeFeedIDValue)
                    perDMvalue = CSng(IIf(IsDBNull(InstanceRow!perDM), _
                                            0, InstanceRow!perDM))
                    perDMs.Add(perDMvalue)
                Next row

            Catch ex As SQLite.SQLiteException
                MessageBox.Show(RM.GetString("An error occurred when retrieving a Recipe amount from the database.") & _
                       vbCrLf & vbCrLf & _
                       RM.GetString("The exception was:") & _
                       vbCrLf & vbCrLf & _
                       ex.Message & vbCrLf & vbCrLf & _
                       RM.GetString("Please try again."), _
                       "Error Retrieving Recipe from Database", _
                       MessageBoxButtons.OK, _
                       MessageBoxIcon.Exclamation, _
                       MessageBoxDefaultButton.Button1)

                ' Unlike the other two Fill functions, no placeholder is added here; the list may
                ' be empty or partly filled.
                Return perDMs
            End Try

            Return perDMs

        End Function

        ''' <summary>
        ''' Returns the raw cell object, which may be DBNull. It returns the Integer -1 when the
        ''' table has no current rows. A RowNumber past the last current row, or an unknown
        ''' ColumnName, raises an exception.
        ''' </summary>
        Public Function GetOneCellFromTable(ByVal workTable As DataTable, ByVal RowNumber As Integer, _
                                            ByVal ColumnName As String) As Object

            'Given a working table, row number, and column name, this function returns the cell value
            Dim workRow() As DataRow
            ' CurrentRows excludes deleted rows, so RowNumber counts only the remaining ones. For
            ' example, with three rows and row 0 deleted, RowNumber 0 reads the row that was
            ' originally second.
            workRow = workTable.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
            If workRow.Length < 1 Then
                ' A -1 result can be confused with a real cell value of -1, so callers cannot
                ' always tell it apart from a matching cell.
                Return -1
            Else
                GetOneCellFromTable = workRow(RowNumber).Item(ColumnName)
            End If

        End Function

End Module
