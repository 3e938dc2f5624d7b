' Reads and writes feedlot and recipe records in a SQLite database by building SQL text from
' values quoted with SQLStr and dates formatted by SQLDateStr or SQLDateTimeStr, then running it
' on the shared SQLConn after OpenSQLConnectionWithPW. Saving a recipe is a chain of calls.
' DBAddRecipe inserts the recipe row, finds its new RecipeID through DBGetRecipeID by name and
' formulation date, then calls DBAddRecipeFeed once per feed. DBAddRecipeFeed inserts a
' RecipeFeeds row, reads back its RecipeFeedID with DBGetRecipeFeedID and stamps the recipe's edit
' date through DBEditRecipe. Name queries answer a SQLite error with a single empty string, while
' write and ID lookup errors show a localized message box built from RM.
Imports DevComponents.DotNetBar
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Data.SQLite
Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports FarPoint.Win.Spread

Module modDBFunctions


#Region "'Feedlot' Methods"

    #Region "Edit Methods: "

    ''' <summary>
    ''' Updates one column of one Feedlot row and sets LastUpdateDate to the current time in the
    ''' same UPDATE. The row is chosen by FeedlotID when it is zero or more, and otherwise by
    ''' FeedlotName.
    ''' </summary>
    Public Sub DBEditFeedlot(ByVal FeedlotName As String, ByVal Variable As String, ByVal newValue As Object, Optional ByVal FeedlotID As Long = -1)
        Const BaseIdentifier As String = "FeedlotName='"
        Dim sqlStr As String
        Dim Value As String
        Dim LastUpdate As String = ", LastUpdateDate='" & SQLDateTimeStr(Now) & "'"

        OpenSQLConnectionWithPW("", "")

        Dim Identifier As String
        ' With the default FeedlotID of -1 the name match below is used instead. An ID of 12 gives
        ' " WHERE FeedlotID =12;".
        If FeedlotID >= 0 Then Identifier = " WHERE FeedlotID =" & FeedlotID & ";"
        If FeedlotID < 0 Then
            Identifier = " WHERE " & BaseIdentifier & modDBFunctions.SQLStr(FeedlotName) & "';"
        End If

        ' An empty column name or a Nothing value ends the call here, before any SQL is built,
        ' although the connection has already been opened above.
        If Variable = "" Or IsNothing(newValue) Then Exit Sub
        Select Case Variable
            ' Variable is placed into the SQL as the column name itself, so any name outside these
            ' cases reaches Case Else and the method returns without writing.
            Case "FeedlotName", "ProgramVersion", "FeedlotType", "OwnerName", "ContactName", "Address", "Address2", "City", "State", "Zip", "Country", "Phone", "Phone2", "CellPhone", "Fax", "Email", "Comments", "Formulator"
                Value = "'" & modDBFunctions.SQLStr(CStr(newValue)) & "'"
            Case "FeedlotFileVersion"
                ' A value that cannot convert makes CInt or CLng throw here, outside the Try, so
                ' the exception goes to the caller and no message box is shown.
                Value = CInt(newValue).ToString
            Case "FeedlotID"
                Value = CLng(newValue).ToString
            Case "CreationDate"
                Value = "'" & SQLDateStr(CDate(newValue)) & "'"
            Case Else
                Exit Sub
        End Select

        ' For Variable "City" and newValue "Omaha" this becomes "UPDATE Feedlot SET City =
        ' 'Omaha'", then the LastUpdateDate clause, then the WHERE clause.
        sqlStr = "UPDATE Feedlot SET " & Variable & " = " & Value & LastUpdate & Identifier

        Dim Cmd As SQLiteCommand
        Dim tr As SQLiteTransaction
        ' The single UPDATE runs inside a transaction, so a failed statement is rolled back rather
        ' than left partly applied.
        tr = SQLConn.BeginTransaction
        Cmd = SQLConn.CreateCommand
        Cmd.Transaction = tr

        Try
            Cmd.CommandText = sqlStr
            Cmd.ExecuteNonQuery()
            tr.Commit()
        Catch ex As Exception
            ' On failure the work is rolled back and the command disposed before the message is
            ' shown. The Dispose after the Try then runs a second time on this path.
            tr.Rollback()
            Cmd.Dispose()
            MessageBox.Show(RM.GetString("An error occurred when trying to edit a Feedlot in the database.") & vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), RM.GetString("Error Editing Feedlot in Database"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try


        Cmd.Dispose()
    End Sub

    #End Region ' Edit Methods

    #Region "Get Methods:"

    #End Region ' Get Methods 

#End Region

#Region "'Recipe' Methods"

    ''' <summary>
    ''' Returns the RecipeName of every RecipeFeeds row using the given FeedID, with one entry per
    ''' matching row and no removal of duplicates. A negative FeedID drops the filter and returns
    ''' the names of all rows. NULL names become "".
    ''' </summary>
    Public Function DBGetRecipesContainingFeed(ByVal SortBy As String, ByVal FeedID As Long) As List(Of String)
        Dim SqlStr As String
        Dim da As SQLiteDataAdapter

        Dim dt As New DataTable
        Dim NumRows As Integer
        Dim dr As DataRow
        Dim iRow As Integer
        Dim RecName As New List(Of String)
        Dim TryRecName As String
        Dim sortvar, FeedIDvar As String

        'Handle situation where SortBy is blank
        If String.IsNullOrEmpty(SortBy) Then
            sortvar = ""
        Else
            ' SortBy is inserted as raw SQL, for example "RecipeName DESC" gives " ORDER BY
            ' RecipeName DESC".
            sortvar = " ORDER BY " & SortBy
        End If

        'Handle situation where FeedID is negative - assume they want to return all
        If FeedID < 0 Then
            FeedIDvar = ""
        Else
            FeedIDvar = " WHERE FeedID=" & FeedID
        End If

        Try
            OpenSQLConnectionWithPW("", "")
            ' FeedID is selected along with the name, but only RecipeName is read from each row.
            SqlStr = "SELECT RecipeName, FeedID FROM RecipeFeeds " & FeedIDvar & sortvar & ";"
            da = New SQLiteDataAdapter(SqlStr, SQLConn)
            da.Fill(dt)
            NumRows = dt.Rows.Count
            If NumRows < 1 Then
            Else
                For iRow = 0 To NumRows - 1
                    dr = dt.Rows(iRow)
                    TryRecName = CStr(IIf(IsDBNull(dr("RecipeName")), "", dr("RecipeName")))

                    RecName.Add(TryRecName)

                Next iRow
            End If
        Catch ex As SQLiteException
            ' On a SQLite error the caller gets a list holding one empty string. This looks the
            ' same as a single matching row whose name is NULL or blank.
            RecName.Clear()
            RecName.Add("")
            Return RecName
        End Try
        Return RecName

    End Function

    ''' <summary>
    ''' Finds the recipes that use a feed identified by all four of FeedName, Source, SourceID and
    ''' Mill_ID, each of which must match exactly.
    ''' </summary>
    Public Function DBGetRecipesContainingFeed(ByVal SortBy As String, FeedName As String, Source As String, SourceID As String, Mill_ID As String) As List(Of String)
        Dim SqlStr As String
        Dim da As SQLiteDataAdapter
        Dim dt As New DataTable
        Dim NumRows As Integer
        Dim dr As DataRow
        Dim iRow As Integer
        Dim RecName As New List(Of String)
        Dim TryRecName As String
        Dim sortvar, FeedNameVar As String
        'Handle situation where FeedName is blank - return an empty list
        If String.IsNullOrEmpty(FeedName) Then Return RecName

        FeedNameVar = " WHERE (FeedName='" & modDBFunctions.SQLStr(FeedName) & "' AND Source='" & modDBFunctions.SQLStr(Source) & "' AND SourceID='" & modDBFunctions.SQLStr(SourceID) & "' AND Mill_ID='" & modDBFunctions.SQLStr(Mill_ID) & "') "
        'Handle situation where SortBy is blank
        If String.IsNullOrEmpty(SortBy) Then
            sortvar = ""
        Else
            sortvar = " ORDER BY " & SortBy
        End If

        Try
            OpenSQLConnectionWithPW("", "")
            SqlStr = "SELECT RecipeName FROM RecipeFeeds " & FeedNameVar & sortvar & ";"
            da = New SQLiteDataAdapter(SqlStr, SQLConn)
            da.Fill(dt)
            NumRows = dt.Rows.Count
            If NumRows < 1 Then
            Else
                For iRow = 0 To NumRows - 1
                    dr = dt.Rows(iRow)
                    TryRecName = CStr(IIf(IsDBNull(dr("RecipeName")), "", dr("RecipeName")))

                    RecName.Add(TryRecName)

                Next iRow
            End If
        Catch ex As SQLiteException
            RecName.Clear()
            RecName.Add("")
            Return RecName
        End Try
        Return RecName

    End Function

    ''' <summary>
    ''' Lists recipe names from the Recipes table, optionally filtered on that table's own FeedID
    ''' column. The default of -1 returns every recipe.
    ''' </summary>
    Public Function DBGetRecipeList(ByVal SortBy As String, Optional ByVal FeedID As Long = -1) As List(Of String)
        Dim SqlStr As String
        Dim da As SQLiteDataAdapter

        Dim dt As New DataTable
        Dim NumRows As Integer
        Dim dr As DataRow
        Dim iRow As Integer
        Dim RecName As New List(Of String)
        Dim TryRecName As String
        Dim sortvar, FeedIDvar As String

        'Handle situation where SortBy is blank
        If String.IsNullOrEmpty(SortBy) Then
            sortvar = ""
        Else
            sortvar = " ORDER BY " & SortBy
        End If

        'Handle situation where FeedID is negative - assume they want to return all
        If FeedID < 0 Then
            FeedIDvar = ""
        Else
            ' A FeedID of 7 gives " WHERE FeedID= 7". The space after "=" does not change the SQL.
            FeedIDvar = " WHERE FeedID= " & FeedID
        End If

        Try
            OpenSQLConnectionWithPW("", "")
            SqlStr = "SELECT RecipeName FROM Recipes " & FeedIDvar & sortvar & ";"
            da = New SQLiteDataAdapter(SqlStr, SQLConn)
            da.Fill(dt)
            NumRows = dt.Rows.Count
            If NumRows < 1 Then
            Else
                For iRow = 0 To NumRows - 1
                    dr = dt.Rows(iRow)
                    TryRecName = CStr(IIf(IsDBNull(dr("RecipeName")), "", dr("RecipeName")))

                    RecName.Add(TryRecName)

                Next iRow
            End If
        Catch ex As SQLiteException
            RecName.Clear()
            RecName.Add("")
            Return RecName
        End Try
        Return RecName

    End Function

    ''' <summary>
    ''' Returns the same names as DBGetRecipeList with no filter, but as an array sized to the row
    ''' count.
    ''' </summary>
    Public Function DBGetRecipeListStr(ByVal SortBy As String) As String()
        Dim SqlStr As String
        Dim da As SQLiteDataAdapter

        Dim dt As New DataTable
        Dim NumRows As Integer
        Dim dr As DataRow
        Dim iRow As Integer
        Dim RecName As New List(Of String)
        Dim TryRecName, RecNameAry() As String
        Dim sortvar As String

        'Handle situation where SortBy is blank
        If String.IsNullOrEmpty(SortBy) Then
            sortvar = ""
        Else
            ' There is no leading space here, but the SELECT text below already ends with a space
            ' after "Recipes", so the SQL stays valid.
            sortvar = "ORDER BY " & SortBy
        End If

        Try
            OpenSQLConnectionWithPW("", "")
            SqlStr = "SELECT RecipeName FROM Recipes " & sortvar & ";"
            da = New SQLiteDataAdapter(SqlStr, SQLConn)
            da.Fill(dt)
            NumRows = dt.Rows.Count
            ' With zero rows this is ReDim(-1), which gives a zero-length array. A SQLite error
            ' instead gives the one-element array {""}.
            ReDim RecNameAry(NumRows - 1)
            If NumRows < 1 Then
            Else
                For iRow = 0 To NumRows - 1
                    dr = dt.Rows(iRow)
                    TryRecName = CStr(IIf(IsDBNull(dr("RecipeName")), "", dr("RecipeName")))

                    RecNameAry(iRow) = TryRecName

                Next iRow
            End If
        Catch ex As SQLiteException
            ReDim RecNameAry(0)
            RecNameAry(0) = ""
            Return RecNameAry
        End Try
        Return RecNameAry

    End Function

    ''' <summary>
    ''' Without a Recipe object, only the name, formulation date and today's date are inserted, and
    ''' no ID is read back. With a Recipe object, every inserted value comes from its fields,
    ''' including RecipeIndex, rather than from the RecipeName and DateFormulated parameters.
    ''' </summary>
    Public Sub DBAddRecipe(ByVal RecipeName As String, ByVal DateFormulated As Date, Optional ByRef Recipe As clsRecipe = Nothing)
        Dim nowStr As String
        Dim sqlStr As String
        Dim cmd As SQLiteCommand
        Dim RecID As Long
        nowStr = SQLDateStr(Now)
        OpenSQLConnectionWithPW("", "")
        If IsNothing(Recipe) Then
            sqlStr = "INSERT INTO Recipes ( RecipeName, DateFormulated, DateLastEdited ) VALUES ( '" & modDBFunctions.SQLStr(RecipeName) & "', '" & SQLDateStr(DateFormulated) & "', '" & nowStr & "' );"
        Else
            With Recipe
                sqlStr = "INSERT INTO Recipes ( RecipeName, Formulator, DateFormulated, DateLastEdited, Notes, RecipeIndex ) VALUES ( '" &
                         modDBFunctions.SQLStr(.Name) & "', '" &
                         modDBFunctions.SQLStr(.Formulator) & "', '" &
                         SQLDateStr(.DateFormulated) & "', '" &
                         SQLDateStr(.DateLastEdited) & "', '" &
                         modDBFunctions.SQLStr(.Notes) & "', " &
                         .RecipeIndex & " );"

            End With
        End If
        cmd = New SQLiteCommand(sqlStr, SQLConn)
        Try
            cmd.ExecuteNonQuery()
            If Not IsNothing(Recipe) Then
                ' The ID lookup uses the RecipeName and DateFormulated parameters, not the
                ' object's fields. They must therefore match Recipe.Name and
                ' Recipe.DateFormulated, or the lookup fails and returns -1.
                RecID = DBGetRecipeID(RecipeName, DateFormulated, Recipe)
                ' DBGetRecipeID returns -1 when it finds no row. In that case neither the ID nor
                ' any feed is saved, although the Recipes row already exists.
                If RecID > 0 Then 'Save Recipe ID Number
                    Recipe.RecipeID = RecID

                    'Also add Feeds
                    For i = 0 To Recipe.Feeds.Count - 1
                        ' Feeds are inserted in index order, 0 to Count - 1. Each insert also
                        ' rewrites the recipe's DateLastEdited, so a recipe with three feeds is
                        ' stamped three times.
                        DBAddRecipeFeed(Recipe, i)
                    Next i
                End If
            End If

        Catch ex As Exception
            cmd.Dispose()
            MessageBox.Show(RM.GetString("An error occurred when trying to add a Recipe to the database.") & vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), RM.GetString("Error Adding Recipe to Database"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Inserts the RecipeFeeds row for one feed of a recipe that already has its RecipeID set. It
    ''' then stores the new row's ID back into Recipe.RecipeFeedID at the same index.
    ''' </summary>
    Public Sub DBAddRecipeFeed(ByRef Recipe As clsRecipe, ByVal FeedIndex As Integer)
        Dim LastEditDate As String
        Dim sqlText As String
        ' Feed is declared As Object, so FeedID, Name, Source, SourceID and Mill_ID are resolved
        ' by late binding at run time.
        Dim Feed As Object
        Dim cmd As SQLiteCommand
        Dim RecFeedID As Long
        LastEditDate = SQLDateTimeStr(Now)
        OpenSQLConnectionWithPW("", "")
        Feed = Recipe(FeedIndex)
        ' perDM is formatted with the invariant culture, so 12.5 is always written as "12.5" and
        ' never as "12,5", which would split it into two SQL values.
        sqlText = "INSERT INTO RecipeFeeds ( RecipeID, FeedID, RecipeName, FeedName, Source, SourceID, Mill_ID, perDM, LastUpdateDate ) VALUES ( " &
                 Recipe.RecipeID & ", " &
                 Feed.FeedID & ", '" &
                 SQLStr(Recipe.Name) & "', '" &
                 SQLStr(Feed.Name) & "', '" &
                 SQLStr(Feed.Source) & "', '" &
                 SQLStr(Feed.SourceID) & "', '" &
                 SQLStr(Feed.Mill_ID) & "', " &
                 Recipe.perDM(FeedIndex).ToString(CultureInfo.InvariantCulture) & ", '" &
                 LastEditDate & "' );"
        Feed = Nothing
        cmd = New SQLiteCommand(sqlText, SQLConn)
        Try
            cmd.ExecuteNonQuery()

            'Save the RecipeFeed ID Number:
            RecFeedID = DBGetRecipeFeedID(Recipe.RecipeID, Recipe(FeedIndex).FeedID)
            If RecFeedID > 0 Then
                Recipe.RecipeFeedID(FeedIndex) = RecFeedID
                'Change the 'LastUpdate' time on the Recipe with which this Feed is associated:
                Recipe.DateLastEdited = CStr(Now)
                DBEditRecipe(Recipe.Name, Recipe.DateFormulated, "DateLastEdited", Now, Recipe.RecipeID)
            End If
        Catch ex As Exception
            cmd.Dispose()
            MessageBox.Show(RM.GetString("An error occurred when trying to add a Recipe Feed record to the database.") & vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), RM.GetString("Error Adding Recipe Feed to Database"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
        cmd.Dispose()
    End Sub

    'Supporting methods for adding a recipe to the database:
    Public Function DBGetRecipeFeedID(ByVal RecipeID As Long, ByVal FeedID As Long) As Long
        ' Returns the RecipeFeedID of the first RecipeFeeds row for the given recipe and feed, or
        ' -1. When no row matches, Rows(0) throws, and the catch shows the message and returns -1.
        Dim dt As New DataTable
        Dim sqlStr As String
        Dim da As SQLiteDataAdapter

        Dim ResultRecFeedID As Long = -1

        OpenSQLConnectionWithPW("", "")

        Try
            sqlStr = "SELECT RecipeFeedID, RecipeID, FeedID FROM RecipeFeeds WHERE ( RecipeID=" & RecipeID & " AND FeedID=" & FeedID & " );"
            da = New SQLiteDataAdapter(sqlStr, SQLConn)
            da.Fill(dt)
            ResultRecFeedID = CLng(dt.Rows(0).Item("RecipeFeedID"))
        Catch ex As Exception
            MessageBox.Show(RM.GetString("An error occurred when trying to retrieve a RecipeFeedID from the database.") & vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), RM.GetString("Error Getting RecipeFeedID"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return ResultRecFeedID
        End Try
        Return ResultRecFeedID
    End Function

    ''' <summary>
    ''' Deletes one RecipeFeeds row by its ID. An ID with no matching row deletes nothing and shows
    ''' no message. The error message shows the ID rather than the exception text.
    ''' </summary>
    Public Sub DBDeleteRecipeFeed(ByVal RecipeFeedID As Long)
        Dim sqlStr As String
        Dim cmd As SQLiteCommand

        OpenSQLConnectionWithPW("", "")

        sqlStr = "DELETE FROM RecipeFeeds WHERE ((RecipeFeeds.RecipeFeedID)=" & RecipeFeedID & ");"

        cmd = New SQLiteCommand(sqlStr, SQLConn)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            cmd.Dispose()
            MessageBox.Show(RM.GetString("An error occurred when trying to delete a Feed from a Recipe in the database.") & vbCrLf & vbCrLf & RM.GetString("The Recipe Feed ID is ") & "'" & RecipeFeedID & "'" & vbCrLf & vbCrLf & RM.GetString("Please try again."), "Error Deleting Recipe Feed from Database", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Finds the RecipeID of the first recipe with this exact name. Its stored DateFormulated,
    ''' reduced by SQLite's date() to its date part, must equal SQLDateStr of the given date, so any
    ''' time of day is ignored. No match, or a failed query, shows a message and returns -1.
    ''' </summary>
    Public Function DBGetRecipeID(ByVal RecipeName As String, ByVal DateFormulated As DateTime, Optional ByRef Recipe As clsRecipe = Nothing) As Long
        Dim dt As New DataTable
        Dim sqlStr As String
        Dim da As SQLiteDataAdapter
        Dim ResultRecID As Long = -1
        OpenSQLConnectionWithPW("", "")

        Try
            ' Two recipes with the same name formulated on the same day both match, and the first
            ' one returned by the query wins.
            sqlStr = "SELECT RecipeID FROM Recipes WHERE ( RecipeName='" & modDBFunctions.SQLStr(RecipeName) & "' AND date(DateFormulated)='" & SQLDateStr(DateFormulated) & "' );"
            da = New SQLiteDataAdapter(sqlStr, SQLConn)
            da.Fill(dt)
            ResultRecID = CLng(dt.Rows(0).Item("RecipeID"))
        Catch ex As Exception
            MessageBox.Show(RM.GetString("An error occurred when trying to retrieve a RecipeID from the database.") & vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), RM.GetString("Error Getting RecipeID"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return ResultRecID
        End Try
        Return ResultRecID
    End Function

#End Region

End Module
