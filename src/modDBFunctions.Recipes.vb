' Handles recipe and feed storage in the SQLite database reached through SQLConn: it deletes
' recipes, edits single recipe fields or feed amounts, renames a recipe across tables, saves a
' recipe's feed amounts, and inserts, looks up and deletes feed rows. Every routine first calls
' OpenSQLConnectionWithPW with empty arguments and then builds SQL text by concatenation. Text
' goes through SQLStr and dates through SQLDateStr or SQLDateTimeStr. A recipe is found either by
' RecipeID or by RecipeName together with the day of DateFormulated. The edit routines run their
' statements in one transaction and roll back on failure, while the delete routines run each
' statement on its own. Failures inside the Try blocks are shown in a message box and not
' rethrown, so callers get no failure signal apart from DBGetFeedID returning -1.
Imports System.Data.OleDb
Imports System.Data.SQLite

Partial Module modDBFunctions

    ''' <summary>
    ''' Chooses the lookup by RecipeID: a value above zero deletes by ID, while the default 0, or
    ''' any negative value, falls back to RecipeName plus the calendar day of DateFormulated. With
    ''' DeleteRecipeFeedsAlso False only the Recipes row is removed and its RecipeFeeds rows stay.
    ''' Each DELETE runs as its own command with no transaction, so each one takes effect on its
    ''' own.
    ''' </summary>
    Public Sub DBDeleteRecipe(RecipeName As String, DateFormulated As Date, DeleteRecipeFeedsAlso As Boolean,
                              Optional RecipeID As Long = 0)
        'Delete the specified Recipe and all recipe data from the SQL Lite database.

        Dim sql As String
        Dim sqlCommand As SQLiteCommand = Nothing

        OpenSQLConnectionWithPW("", "")

        Try
            'Delete the RecipeFeeds for this recipe
            If RecipeID > 0 Then
                'use recipeid
                If DeleteRecipeFeedsAlso = True Then
                    sql = "DELETE FROM RecipeFeeds WHERE ((RecipeFeeds.RecipeID)=" & RecipeID & ");"
                    sqlCommand = New SQLiteCommand(sql, SQLConn)
                    sqlCommand.ExecuteNonQuery()
                    sqlCommand.Dispose()
                    sql = "DELETE FROM Recipes WHERE ((Recipes.RecipeID)=" & RecipeID & ");"
                    sqlCommand = New SQLiteCommand(sql, SQLConn)
                    sqlCommand.ExecuteNonQuery()
                    sqlCommand.Dispose()
                Else
                    sql = "DELETE FROM Recipes WHERE ((Recipes.RecipeID)=" & RecipeID & ");"
                    sqlCommand = New SQLiteCommand(sql, SQLConn)
                    sqlCommand.ExecuteNonQuery()
                    sqlCommand.Dispose()
                End If
            Else
                'Use RecipeName and DateFormulated
                If DeleteRecipeFeedsAlso = True Then
                    ' The feed rows must be removed while the Recipes row still exists, because
                    ' the subquery finds the target RecipeID through Recipes. A feed row is
                    ' deleted when its RecipeName matches and its RecipeID is missing, zero or
                    ' negative, or belongs to a recipe of this name formulated on this day.
                    ' Example: two recipes named Grower, ID 5 dated one day and ID 9 another;
                    ' deleting the first removes feed rows with RecipeID 5 or with no positive
                    ' RecipeID, but keeps those of 9.
                    sql = "DELETE FROM RecipeFeeds WHERE (((RecipeFeeds.RecipeName)='" & SQLStr(RecipeName) & "') AND (RecipeFeeds.RecipeID IS NULL OR RecipeFeeds.RecipeID <= 0 OR RecipeFeeds.RecipeID IN (SELECT Recipes.RecipeID FROM Recipes WHERE (((Recipes.RecipeName)='" & SQLStr(RecipeName) & "') AND (date(Recipes.DateFormulated)='" & SQLDateStr(DateFormulated) & "')))));"
                    sqlCommand = New SQLiteCommand(sql, SQLConn)
                    sqlCommand.ExecuteNonQuery()
                    sqlCommand.Dispose()
                    ' date() cuts the stored DateFormulated down to its day, so the time is
                    ' ignored and every recipe of this name on that day is deleted. A match needs
                    ' SQLDateStr to give the same text that SQLite's date() returns for that day.
                    sql = "DELETE FROM Recipes WHERE (((Recipes.RecipeName)='" & SQLStr(RecipeName) & "') AND (date(Recipes.DateFormulated)='" & SQLDateStr(DateFormulated) & "'));"

                    sqlCommand = New SQLiteCommand(sql, SQLConn)
                    sqlCommand.ExecuteNonQuery()
                    sqlCommand.Dispose()
                Else
                    sql = "DELETE FROM Recipes WHERE (((Recipes.RecipeName)='" & SQLStr(RecipeName) & "') AND (date(Recipes.DateFormulated)='" & SQLDateStr(DateFormulated) & "'));"

                    sqlCommand = New SQLiteCommand(sql, SQLConn)
                    sqlCommand.ExecuteNonQuery()
                    sqlCommand.Dispose()
                End If
            End If

        Catch ex As Exception
            ' Disposes whichever command was created last before the failure. The message shows
            ' the name and date even when the lookup was by RecipeID.
            If sqlCommand IsNot Nothing Then sqlCommand.Dispose()
            Dim i As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to delete a Recipe from the database.") & vbCrLf & vbCrLf &
                                RM.GetString("The Recipe Name is") & " '" & RecipeName & "'" & vbCrLf &
                                RM.GetString("The Recipe Formulation Date is") & " '" & DateFormulated & "'" & vbCrLf & vbCrLf &
                                RM.GetString("The exception was:") & vbCrLf & vbCrLf &
                                ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), RM.GetString("Error Deleting Recipe from Database"),
                                 MessageBoxButtons.OK,
                                MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Updates one listed column of a Recipes row and stamps DateLastEdited. Unlike DBDeleteRecipe,
    ''' a RecipeID of zero or above selects the ID lookup. Only the default -1, or lower, uses
    ''' RecipeName and the day of DateFormulated, so those must be the values from before the edit.
    ''' </summary>
    Public Sub DBEditRecipe(RecipeName As String, DateFormulated As Date, Variable As String, newValue As Object, Optional RecipeID As Long = -1)
        'Change the variable in the recipe table to the newValue
        'Leave RecipeName & DateFormulated the same to be able to find the record

        Dim sqlCommand As SQLiteCommand
        Dim transaction As SQLiteTransaction
        Dim sql As String
        Dim newstring As String
        Dim LastUpdateDateStr As String = ""
        Dim w As String
        ' The leading comma lets this be appended straight after the SET assignment.
        LastUpdateDateStr = ", DateLastEdited='" & SQLDateTimeStr(Now()) & "'"


        OpenSQLConnectionWithPW("", "")
        If RecipeID >= 0 Then
            w = " WHERE RecipeID=" & RecipeID & ";"
        Else
            w = " WHERE RecipeName='" & SQLStr(RecipeName) & "' AND date(DateFormulated)='" & SQLDateStr(DateFormulated) & "';"
        End If

        ' An empty Variable or a Nothing newValue makes the call do nothing.
        If Variable <> "" And Not IsNothing(newValue) Then

            ' Only the column names listed below reach the SQL text, and any other name returns
            ' without a change. CInt, CLng and CDate run before the Try, so a newValue that cannot
            ' be converted throws to the caller instead of showing the message box.
            Select Case Variable
                Case "RecipeName"
                    ' Renaming goes to DBEditRecipeName because the name is also stored in
                    ' RecipeFeeds and Periods. The WHERE text built above is not used on this
                    ' path.
                    DBEditRecipeName(RecipeName, DateFormulated, CStr(newValue), RecipeID)
                    Exit Sub
                Case "Formulator", "Notes"
                    newstring = "'" & SQLStr(CStr(newValue)) & "'"
                Case "RecipeIndex"
                    newstring = CInt(newValue).ToString
                Case "RecipeID"
                    newstring = CLng(newValue).ToString
                Case "DateFormulated"
                    newstring = "'" & SQLDateStr(CDate(newValue)) & "'"
                Case Else
                    Exit Sub
            End Select

            ' Example: Variable RecipeIndex, newValue 3 and RecipeID 12 give UPDATE Recipes SET
            ' RecipeIndex=3, DateLastEdited='…' WHERE RecipeID=12;
            sql = "UPDATE Recipes SET " & Variable & "=" & newstring & LastUpdateDateStr & w

            ' The single statement runs inside a transaction, so a failure rolls back and leaves
            ' the row as it was.
            transaction = SQLConn.BeginTransaction()

            sqlCommand = SQLConn.CreateCommand
            sqlCommand.Transaction = transaction

            Try
                sqlCommand.CommandText = sql
                sqlCommand.ExecuteNonQuery()
                transaction.Commit()
            Catch ex As Exception
                transaction.Rollback()
                sqlCommand.Dispose()
                Dim i As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to edit a Recipe in the database.") & vbCrLf & vbCrLf &
                RM.GetString("The Recipe Name is") & " '" & RecipeName & "'" & vbCrLf &
                RM.GetString("The Recipe Formulation Date is") & " '" & DateFormulated & "'" & vbCrLf &
                RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                RM.GetString("Please try again."), RM.GetString("Error Editing Feedlot in Database"),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try

            sqlCommand.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Changes one perDM value in RecipeFeeds and then stamps the recipe's DateLastEdited in the
    ''' same transaction, so both rows change or neither does. RecipeID is used only for the second
    ''' update, and nothing checks that the feed row belongs to that recipe.
    ''' </summary>
    Public Sub DBEditRecipeperDM(RecipeID As Long, RecipeFeedID As Long, perDM As Single)
        'Change the value for one feed amount in this recipe in the database

        OpenSQLConnectionWithPW("", "")

        Dim sqlCommand As SQLiteCommand
        Dim transaction As SQLiteTransaction
        Dim sql As String
        ' RecipeFeeds keeps its edit time in LastUpdateDate and Recipes keeps it in
        ' DateLastEdited, so the two statements use different column names.
        Dim LastUpdateDateStr As String = ", LastUpdateDate='" & SQLDateTimeStr(Now()) & "'"
        Dim w As String = " WHERE RecipeFeedID=" & RecipeFeedID & ";"
        ' InvariantCulture keeps a period as the decimal mark, so 12.5 is written as 12.5 on every
        ' system; a comma locale would give 12,5 and split the value into two SQL terms.
        sql = "UPDATE RecipeFeeds SET perDM=" & perDM.ToString(Globalization.CultureInfo.InvariantCulture) & LastUpdateDateStr & w

        transaction = SQLConn.BeginTransaction()

        sqlCommand = SQLConn.CreateCommand
        sqlCommand.Transaction = transaction

        Try
            sqlCommand.CommandText = sql
            'Execute the sql to update the RecipeFeed table
            sqlCommand.ExecuteNonQuery()

            ' The same command object is reused, and only CommandText changes between the two
            ' statements.
            LastUpdateDateStr = "DateLastEdited='" & SQLDateTimeStr(Now()) & "'"
            w = " WHERE RecipeID=" & RecipeID & ";"
            sql = "UPDATE Recipes SET " & LastUpdateDateStr & w
            sqlCommand.CommandText = sql
            'Execute the sql to update the Recipe table
            sqlCommand.ExecuteNonQuery()

            transaction.Commit()
        Catch ex As Exception
            transaction.Rollback()
            sqlCommand.Dispose()
            Dim i As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to edit a Feed amount in a Recipe in the database.") & vbCrLf & vbCrLf &
            RM.GetString("The Recipe Feed ID is") & " '" & RecipeFeedID & "'" & vbCrLf & vbCrLf &
            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
            RM.GetString("Please try again."), RM.GetString("Error Editing Feed Amount in Recipe in Database"),
                MessageBoxButtons.OK,
                MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

        sqlCommand.Dispose()

    End Sub


    ''' <summary>
    ''' Renames a recipe in Recipes, RecipeFeeds and Periods within one transaction. The Recipes row
    ''' is found by RecipeID when it is zero or above, otherwise by the old name and the day of
    ''' DateFormulated.
    ''' </summary>
    Public Sub DBEditRecipeName(RecipeName As String, DateFormulated As Date, newValue As String, Optional RecipeID As Long = -1)
        'Change the RecipeName in the RecipeName & RecipeFeeds table to the newValue
        'Leave RecipeName & DateFormulated the same to be able to find the records

        OpenSQLConnectionWithPW("", "")

        Dim sqlCommand As SQLiteCommand, transaction As SQLiteTransaction
        Dim sql As String, w As String
        Dim LastUpdateDateStr As String = ", DateLastEdited='" & SQLDateTimeStr(Now()) & "'"

        If RecipeID >= 0 Then
            w = " WHERE RecipeID=" & RecipeID & ";"
        Else
            w = " WHERE RecipeName='" & SQLStr(RecipeName) & "' AND date(DateFormulated)='" & SQLDateStr(DateFormulated) & "';"
        End If

        'Update the recipe name in the Recipes table
        sql = "UPDATE Recipes SET RecipeName='" & SQLStr(newValue) & "'" & LastUpdateDateStr & w

        transaction = SQLConn.BeginTransaction()
        sqlCommand = SQLConn.CreateCommand
        sqlCommand.Transaction = transaction

        Try
            sqlCommand.CommandText = sql
            'Execute the sql
            sqlCommand.ExecuteNonQuery()

            'Update the recipe name in the RecipeFeeds table
            LastUpdateDateStr = ", LastUpdateDate='" & SQLDateTimeStr(Now()) & "'"
            If RecipeID >= 0 Then
                w = " WHERE RecipeID=" & RecipeID & ";"
            Else
                ' Without an ID, feed rows are matched on the old name alone with no date, so the
                ' feeds of every recipe sharing the old name are renamed too.
                w = " WHERE RecipeName='" & SQLStr(RecipeName) & "';"
            End If
            sql = "UPDATE RecipeFeeds SET RecipeName='" & SQLStr(newValue) & "'" & LastUpdateDateStr & w
            sqlCommand.CommandText = sql
            sqlCommand.ExecuteNonQuery()

            'Update the recipe name in the Periods table, it's how we tag the periods
            LastUpdateDateStr = ", LastUpdateDate='" & SQLDateTimeStr(Now()) & "'"
            ' Periods are always matched by the old name, even when RecipeID is given, because
            ' PeriodRecipeName is the only link used here. Periods of other recipes with the same
            ' name are renamed as well.
            w = " WHERE PeriodRecipeName='" & SQLStr(RecipeName) & "';"
            sql = "UPDATE Periods SET PeriodRecipeName='" & SQLStr(newValue) & "'" & LastUpdateDateStr & w
            sqlCommand.CommandText = sql
            sqlCommand.ExecuteNonQuery()

            ' The commit comes only after all three updates, so a failure in any one of them
            ' leaves all three tables with the old name.
            transaction.Commit()
        Catch ex As Exception
            transaction.Rollback()
            sqlCommand.Dispose()
            Dim i As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to edit a Recipe Name in the database.") & vbCrLf & vbCrLf &
            RM.GetString("The Recipe ID is") & " '" & RecipeID & "'" & vbCrLf &
            RM.GetString("The Recipe Name is") & " '" & RecipeName & "'" & vbCrLf &
            RM.GetString("The Recipe Formulation Date is") & " '" & DateFormulated & "'" & vbCrLf &
            RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
            RM.GetString("Please try again."), RM.GetString("Error Editing Recipe Name in Database"),
                MessageBoxButtons.OK,
                MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

        sqlCommand.Dispose()

    End Sub

    ''' <summary>
    ''' Writes every feed amount of the recipe to RecipeFeeds and then stamps the recipe's
    ''' DateLastEdited, all in one transaction. Recipe.RecipeFeedID and Recipe.perDM are read as
    ''' parallel lists, so the n-th ID gets the n-th amount. An empty feed list still updates the
    ''' timestamp, and a Nothing Recipe returns only after the connection has been opened.
    ''' </summary>
    Public Sub DBUpdateRecipe(Recipe As clsRecipe)
        'Update all values for the recipe provided to the sql data

        Dim sqlCommand As SQLiteCommand
        Dim transaction As SQLiteTransaction
        Dim sql As String, w As String, LastUpdateDateStr As String
        ' Starts at -1 and is incremented before use, so the first feed reads perDM(0).
        Dim i As Integer = -1
        ' Declared outside the loop so the catch can report the feed ID being written. If the
        ' failure is in the Recipes update, it holds the last feed ID written.
        Dim RecipeFeedID As Long
        Dim tablename As String

        OpenSQLConnectionWithPW("", "")

        If IsNothing(Recipe) Then Exit Sub

        transaction = SQLConn.BeginTransaction()

        sqlCommand = SQLConn.CreateCommand
        sqlCommand.Transaction = transaction

        tablename = "RecipeFeeds"

        Try
            Dim amount As Single
            'Update each change in each feed in the list of recipe feeds
            For Each RecipeFeedID In Recipe.RecipeFeedID
                i += 1
                amount = Recipe.perDM(i)
                ' Now() is read for each feed, so the stamps can differ slightly from row to row.
                LastUpdateDateStr = ", LastUpdateDate='" & SQLDateTimeStr(Now()) & "'"
                w = " WHERE RecipeFeedID=" & RecipeFeedID & ";"
                sql = "UPDATE RecipeFeeds SET perDM=" & amount.ToString(Globalization.CultureInfo.InvariantCulture) & LastUpdateDateStr & w
                sqlCommand.CommandText = sql
                'Execute the sql to perform the update
                sqlCommand.ExecuteNonQuery()
            Next

            'Do other updates if not handled with the DBEditXXXX() subs

            'Now do the recipe
            LastUpdateDateStr = " DateLastEdited='" & SQLDateTimeStr(Now()) & "'"
            w = " WHERE RecipeID=" & Recipe.RecipeID & ";"
            ' No space follows SET here; the leading space in LastUpdateDateStr supplies it.
            sql = "UPDATE Recipes SET" & LastUpdateDateStr & w
            sqlCommand.CommandText = sql
            'Execute the sql to perform the update
            sqlCommand.ExecuteNonQuery()

            ' If any row fails, all amounts written so far in this call are rolled back.
            transaction.Commit()
        Catch ex As Exception
            transaction.Rollback()
            sqlCommand.Dispose()
            If tablename = "RecipeFeeds" Then
                Dim answer As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to update a Feed amount in a Recipe in the database.") & vbCrLf & vbCrLf &
                RM.GetString("The Recipe Feed ID is") & " '" & RecipeFeedID & "'" & vbCrLf &
                RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                RM.GetString("Please try again."), RM.GetString("Error Updating Feed Amount in Recipe in Database"),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                Dim answer As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to update a Recipe in the database.") & vbCrLf & vbCrLf &
                RM.GetString("The Recipe ID is") & " '" & Recipe.RecipeID & "'" & vbCrLf &
                RM.GetString("The Recipe Name is") & " '" & Recipe.Name & "'" & vbCrLf &
                RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                RM.GetString("Please try again."), RM.GetString("Error Updating Recipe in Database"),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If

        End Try
        sqlCommand.Dispose()

    End Sub

    ''' <summary>
    ''' Inserts the feed as a new FeedData row, then looks up its FeedID through DBGetFeedID and
    ''' writes it back into the ByRef Feed. The lookup runs even when the INSERT fails, so an
    ''' existing row with the same name, source, source ID and Mill ID can supply the ID. If no row
    ''' matches, DBGetFeedID shows its own message and the feed's FeedID stays unchanged.
    ''' </summary>
    Public Sub DBAddFeed(ByRef Feed As clsFeed)
        'Add the feed provided to the SQL database

        Dim Timestamp As String = SQLDateStr(Now())
        Dim sql As String
        Dim sqlCommand As SQLiteCommand
        Dim newFeedData As String
        Dim FeedID As Long
        Dim feedstring As String

        OpenSQLConnectionWithPW("", "")

        If IsNothing(Feed) Then Exit Sub

        Try
            'Check if the feed is valid, it must have a name, source, source ID or Mill ID
            feedstring = Feed.Name & Feed.Source & Feed.SourceID & Feed.Mill_ID
            ' VB's & treats Nothing as an empty string, so the result is empty only when all four
            ' identifying fields are empty or Nothing, and then nothing is inserted. A property
            ' getter that throws also ends the call without a message, through the catch below.
            If IsNothing(feedstring) Or Len(feedstring) <= 0 Then
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        ' LastUpdateDate is filled from Timestamp, which holds only the date from SQLDateStr,
        ' unlike the date and time the edit routines write.
        With Feed
            ' The column list and the VALUES list are paired by position, so a column added or
            ' moved must change both lists in the same place. JALNENEX_ID is always inserted as an
            ' empty string. CInt on a Boolean gives -1 for True and 0 for False, so VaryDM,
            ' Purchased, OnFarm and Available are stored as -1 or 0. The L1 columns take
            ' properties with different names, for example L1_DE_1X from L1_DE_1X_Conc.
            newFeedData = "INSERT INTO FeedData ( FeedName, Source, SourceID, Mill_ID, JALNENEX_ID, FeedType" &
                        ", VaryDM, WorkingPrice, Purchased, OnFarm, Available, Density" &
                        ", FeedDataSource, LastUpdateDate, Notes, EditedBy, Price_LastUpdateDate" &
                        ", DM, Conc, CP, ADIP, NDIP, NFC, NDF, Lignin, Ash, EE, TFA_EE, TFA_DM, C12_0, C14_0, C16_0, C16_1, C18_0" &
                        ", C18_1_Trans, C18_1_Cis, C18_2, C18_3, OtherLipid" &
                        ", Ca, P, Prot_A_ID, Prot_B1_ID, Prot_B2_ID, Inputted_NEm, Inputted_NEg, Inputted_TDN" &
                        ", PAF, CoProduct" &
                        ", L1_TDN_1X, L1_DE_1X, L1_ME_1X, L1_NEm_1X, L1_NEg_1X" &
                        " ) VALUES ( '" & SQLStr(.Name) & "', '" & SQLStr(.Source) & "', '" & SQLStr(.SourceID) & "', '" & SQLStr(.Mill_ID) & "'" &
                        ", '', '" & SQLStr(.FeedType) & "', " & CInt(.VaryDM) & ", " & .WorkingPrice.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & CInt(.Purchased) & ", " & CInt(.OnFarm) & ", " & CInt(.Available) & ", " & .Density.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", '" & SQLStr(.FeedDataSource) & "', '" & Timestamp & "', '" & SQLStr(.Notes) & "', '" & SQLStr(.LastEditedBy) & "', '" & SQLDateStr(.Price_LastUpdateDate) & "'" &
                        ", " & .DM.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .Conc.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .CP.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .ADIP.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .NDIP.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .NFC.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .NDF.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .Lignin.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .Ash.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .EE.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .TFA_EE.ToString(Globalization.CultureInfo.InvariantCulture) &
                       ", " & .TFA_DM.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .C12_0.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .C14_0.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .C16_0.ToString(Globalization.CultureInfo.InvariantCulture) &
                       ", " & .C16_1.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .C18_0.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .C18_1_Trans.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .C18_1_Cis.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .C18_2.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .C18_3.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .OtherLipid.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .Ca.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .P.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .Prot_A_ID.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .Prot_B1_ID.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .Prot_B2_ID.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .Inputted_NEm.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .Inputted_NEg.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .Inputted_TDN.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .PAF.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .CoProduct.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .L1_per_TDN_1X.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .L1_DE_1X_Conc.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .L1_MEng_1X_Conc.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & .L1_NEm_1X_Conc.ToString(Globalization.CultureInfo.InvariantCulture) &
                        ", " & .L1_NEg_1X_Conc.ToString(Globalization.CultureInfo.InvariantCulture) & " );"
        End With

        sqlCommand = New SQLiteCommand(newFeedData, SQLConn)

        Try
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim i As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to add a Feed to the database.") & vbCrLf & vbCrLf &
                RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                RM.GetString("Please try again."), RM.GetString("Error Adding Feed to Database"),
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

        If IsNothing(Feed) = False Then
            FeedID = DBGetFeedID(Feed)
            If FeedID > 0 Then
                Feed.FeedID = FeedID
            End If
        End If

    End Sub

    ''' <summary>
    ''' Looks up a feed by the same four fields DBAddFeed uses to identify it, and returns the
    ''' FeedID of the first row the query yields. When nothing matches, Rows(0) throws; the error is
    ''' caught and shown, and the result is -1. A Nothing Feed ends the same way.
    ''' </summary>
    Public Function DBGetFeedID(Feed As clsFeed) As Long
        'Get the FeedID from the sql data base by searching for the feed name & source

        Dim Feeds As New DataTable
        Dim sql As String
        Dim dataadapter As SQLiteDataAdapter

        Dim FeedID As Long = -1
        OpenSQLConnectionWithPW("", "")

        Try
            With Feed
                sql = "SELECT FeedID FROM FeedData WHERE ( FeedName='" & SQLStr(.Name) & "' AND Source='" & SQLStr(.Source) &
                    "' AND SourceID='" & SQLStr(.SourceID) & "' AND Mill_ID='" & SQLStr(.Mill_ID) & "' );"
            End With
            dataadapter = New SQLiteDataAdapter(sql, SQLConn)
            dataadapter.Fill(Feeds)

            ' CLng converts the stored value; a row whose FeedID cannot be converted is also
            ' caught and gives -1.
            FeedID = CLng(Feeds.Rows(0)("FeedID"))
        Catch ex As Exception
            Dim i As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to retrieve a FeedID from the database.") & vbCrLf & vbCrLf &
                RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                RM.GetString("Please try again."), RM.GetString("Error Getting FeedID"),
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return FeedID
        End Try

        Return FeedID

    End Function

    ''' <summary>
    ''' Deletes one FeedData row by its ID. An ID with no row deletes nothing and raises no error.
    ''' Only FeedData is changed here.
    ''' </summary>
    Public Sub DBDeleteFeed(FeedID As Long)
        Dim sql As String
        Dim sqlCommand As SQLiteCommand

        OpenSQLConnectionWithPW("", "")

        sql = "DELETE FROM FeedData WHERE ((FeedData.FeedID)=" & FeedID & ");"
        sqlCommand = New SQLiteCommand(sql, SQLConn)
        Try
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            sqlCommand.Dispose()
            Dim i As Integer = MessageBox.Show(RM.GetString("An error occurred when trying to delete a Feed from the database.") & vbCrLf & vbCrLf &
                                RM.GetString("The Feed ID is") & " '" & FeedID & "'" & vbCrLf & vbCrLf &
                                "The exception was:" & vbCrLf & vbCrLf &
                                 ex.Message & vbCrLf & vbCrLf & RM.GetString("Please try again."), "Error Deleting Feed from Database",
                                 MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
        sqlCommand.Dispose()

    End Sub

End Module
