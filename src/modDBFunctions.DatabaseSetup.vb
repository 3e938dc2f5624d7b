' Reads and writes the feedlot's SQLite database through the shared connection SQLConn, which each
' routine opens with OpenSQLConnectionWithPW before it builds a command. DBLoadEntireFeedlot loads
' the global feedlot, economics, cattle-group and recipe lists and picks the current item of each.
' Create_Farm_DB makes a new farm file by copying an empty template. DBUpdateFeedDataTable
' rebuilds the FeedData table in a new column layout. The small SQL helpers turn strings, dates
' and booleans into the text or integer form the queries store. Every write runs in its own
' transaction that is committed on success or rolled back on error, and errors are reported in a
' message box.
Imports System.Data.SQLite
Imports System.IO
Imports FarPoint.Win

Partial Module modDBFunctions

#Region "Declarations"
#Region "SQLite"

#End Region
#End Region

#Region "Feedlot Database Functions"

    ''' <summary>
    ''' Copies a feed's name, source, source ID and mill ID into every RecipeFeeds row with the same
    ''' FeedID, so a single call can change one row per recipe that uses the feed, or none.
    ''' </summary>
    Public Sub DBUpdateProFeedIDInRecipeFeeds(ByVal Feed As clsFeed)
        ' This sub updates the FeedName in the RecipeFeeds table for all FeedIDs that match the input FeedID, when the 
        '   FeedName is changed for that FeedID.

        Call OpenSQLConnectionWithPW("", "")

        Dim SQLQuery As String
        With Feed
            Dim WhereStr As String = " WHERE ((FeedID=@FeedID));"
            SQLQuery = "UPDATE RecipeFeeds SET FeedName=@FeedName" & _
                ", Source=@Source, SourceID=@SourceID" & _
                ", Mill_ID=@Mill_ID, LastUpdateDate=" & _
                "@LastUpdateDate" & WhereStr
        End With  ' Feed

        ' The update runs in a transaction, so if it fails the rollback leaves RecipeFeeds exactly
        ' as it was.
        Dim SQLTrans As System.Data.SQLite.SQLiteTransaction = SQLConn.BeginTransaction()
        Dim Command As System.Data.SQLite.SQLiteCommand = SQLConn.CreateCommand()
        Command.Transaction = SQLTrans
        ' If(x, "") turns a Nothing property into an empty string, so the parameter is bound as
        ' text rather than left unset.
        Command.Parameters.AddWithValue("@FeedName", If(Feed.Name, ""))
        Command.Parameters.AddWithValue("@Source", If(Feed.Source, ""))
        Command.Parameters.AddWithValue("@SourceID", If(Feed.SourceID, ""))
        Command.Parameters.AddWithValue("@Mill_ID", If(Feed.Mill_ID, ""))
        ' The date is stored as text in the form "yyyy-MM-dd HH:mm:ss", so a time of 3:05 PM is
        ' written as "15:05:00".
        Command.Parameters.AddWithValue("@LastUpdateDate", SQLDateTimeStr(Feed.LastUpdateDate))
        Command.Parameters.AddWithValue("@FeedID", Feed.FeedID)
        Try
            Command.CommandText = SQLQuery
            Command.ExecuteNonQuery()

            SQLTrans.Commit()
        Catch ex As Exception
            ' After the rollback the error is only shown to the user and is not rethrown, so the
            ' caller cannot tell that the update failed.
            SQLTrans.Rollback()
            Command.Dispose()
            Dim ErrMsg As Integer = _
            MessageBox.Show(RM.GetString("An error occurred when trying to update the Feed Name, Source, Source ID, and Mill ID in the RecipeFeeds table in the database.") & vbCrLf & vbCrLf & _
                            RM.GetString("The Feed ID is") & " '" & Feed.FeedID & "'" & vbCrLf & vbCrLf & _
                            RM.GetString("The Feed Name is") & " '" & Feed.Name & "'" & vbCrLf & vbCrLf & _
                            RM.GetString("The Source is") & " '" & Feed.Source & "'" & vbCrLf & vbCrLf & _
                            RM.GetString("The Source ID is") & " '" & Feed.SourceID & "'" & vbCrLf & vbCrLf & _
                            RM.GetString("The Mill ID is") & " '" & Feed.Mill_ID & "'" & vbCrLf & vbCrLf & _
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & _
                            ex.Message & vbCrLf & vbCrLf & _
                            RM.GetString("Please try again."), _
                            RM.GetString("Error Updating the RecipeFeeds Table"), _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
        Command.Dispose()
    End Sub

#End Region ' Feedlot Database Functions

#Region "Add Entire Feedlot to Database"

    ''' <summary>
    ''' Opens the feedlot file at FLPath and fills the global lists from it, then sets each Cur*
    ''' variable to the first item of its list. Call it before any code that reads these globals.
    ''' </summary>
    Public Sub DBLoadEntireFeedlot(ByVal FLPath As String)

        Call OpenSQLConnectionWithPW(FLPath, SQLDBPassword)

        '  Read all the Feedlots' data into memory
        Feedlots = FillFeedlots("", True, DBSortOrder.NameAscending)

        ' Feedlots are sorted by name, so the current feedlot is the first one in name order, or
        ' Nothing when the file holds no feedlots.
        If Feedlots.Count > 0 Then
            CurFeedlot = Feedlots.First()
        Else
            CurFeedlot = Nothing
        End If

        Economics = FillEconomics(0L, "", CStr(DefaultDate), DBGetWhichRows.AllRows, DBSortOrder.DateDescending)
        ' When the table has no rows, a placeholder Economics object is added both to the list and
        ' to the database, so that Economics.First() below has an item and does not throw.
        If Economics.Count <= 0 Then ' Make sure the Economics table is not empty (because it should never be)
            Dim TmpEcon As New clsEconomics(RM.GetString("Empty Econ"), DefaultDate)  ' Create a new dummy Economics class
            Economics.Add(TmpEcon)
            Call DBAddEconomics("Empty Economics", DefaultDate, TmpEcon) ' Add a dummy set of Economics to the DB.  It will read in the defaults in that subroutine
        End If
        ' Economics is sorted newest date first, so the current economics is the most recent set.
        CurEconomics = Economics.First()

        ' Cattle groups are also sorted newest date first, and CurCattleGroup stays Nothing when
        ' there are none.
        CattleGroups = FillCattleGroups(0L, "", DefaultDate, True, DBSortOrder.DateDescending)
        If CattleGroups.Count > 0 Then
            CurCattleGroup = CattleGroups.First()
        Else
            CurCattleGroup = Nothing
        End If

        Recipes = FillRecipes(0L, "", "GetAllRecipes", DBSortOrder.NameAscending)
        ' The recipe combo box gets its items from the recipe names that DBGetRecipeListStr
        ' returns.
        comboRecipesCT.Items = DBGetRecipeListStr("RecipeName")

        ' MultipleCharacter makes typed letters build up a search prefix instead of jumping on
        ' each single key, and MaxDrop limits the open list to 20 visible rows.
        comboRecipesCT.AutoSearch = AutoSearch.MultipleCharacter
        comboRecipesCT.MaxDrop = 20

    End Sub

#End Region ' Add Entire Feedlot to Database

#Region "Setup Database Operations"

#Region "Fill General Data"

#Region "Create DB File"

    ''' <summary>
    ''' Creates a new farm database by copying the empty template file to FarmPathAndName. It shows
    ''' a message and then throws an ApplicationException when the copy fails, so the caller must
    ''' catch that exception.
    ''' </summary>
    Public Sub Create_Farm_DB(ByVal FarmPathAndName As Object)
        ' This Function creates a new farm database based on the EmptyDB.

        If Not File.Exists(My.Settings.EmptyDBPathAndName) Then  ' If the file doesn't exist, change the setting to the default path
            ' The first fallback points the setting at "Empty Feedlot" plus the main file
            ' extension in the Misc folder and saves it, so later runs look there first.
            My.Settings.EmptyDBPathAndName = Misc_Folder_Path & "\Empty Feedlot" & MainFileExtension
            My.Settings.Save()
            If Not File.Exists(My.Settings.EmptyDBPathAndName) Then
                ' The second fallback uses the template shipped in the application folder. It is
                ' copied into the Misc folder, with overwrite, so the saved setting becomes valid.
                Dim TempEmptyPath As String = My.Application.Info.DirectoryPath & "\Empty Feedlot" & _
                MainFileExtension
                If File.Exists(TempEmptyPath) Then
                    ' CreateDirectory does nothing if the folder already exists, so this is safe
                    ' to call when the Misc folder is already there.
                    Directory.CreateDirectory(Misc_Folder_Path)
                    File.Copy(TempEmptyPath, My.Settings.EmptyDBPathAndName, True)
                End If
            End If
            '  If there was an error in copying the file, then the next Try statement will fail, and it will tell the user about the error.  This is fine.
        End If

        EmptyDBPathAndName = My.Settings.EmptyDBPathAndName

        Try
            ' FileSystem.CopyFile without an overwrite argument throws if the target file already
            ' exists, so this also fails when the chosen farm file name is already taken.
            My.Computer.FileSystem.CopyFile(EmptyDBPathAndName, CStr(FarmPathAndName))
        Catch ex As Exception
            Dim Msg As String = _
                    ProgramNameMedium & " " & RM.GetString("cannot find the Empty Feedlot file used to create a new Feedlot.") & vbCrLf & vbCrLf & _
                    RM.GetString("Please contact JALNENEX for support.") & vbCrLf & vbCrLf & _
                    RM.GetString("In the meantime, you can open an existing Feedlot file, and click on File - Save As to create another Feedlot file, which you can then modify.")
            Dim Title As String = RM.GetString("Error Copying the Empty Feedlot File")
            MsgBox(Msg, MsgBoxStyle.Information, Title)

            ' The exception is built after the message box has closed, so the user sees the help
            ' text before the caller receives the error.
            Throw New System.ApplicationException(ErrMsg(ex, RM.GetString("Error copying the Empty Feedlot file.")))
        End Try

    End Sub

#End Region ' Create DB File

#Region "SQL Strings"
#Region "Convert string to SQL Query String"

    ' Any text that the user is inputting that have single quotes in them have to have the double quotes added to escape them so the single quotes don't get interpreted as the end to a string in the SQL update.
    Public Function SQLStr(ByVal Str As String) As String
        ' A Nothing input returns an empty string. Otherwise each single quote is doubled, so
        ' "it's" becomes "it''s".
        If IsNothing(Str) Then
            Return ""
        Else
            Return Str.Replace("'", "''")
        End If
    End Function

#End Region ' Convert string to SQL Query String

    ' The utility functions will convert a value (date, boolean, string) to a format for 
    '  SQLite to be used in a SQL query.
#Region "Convert Date to SQL Query String"
    ''' <summary>
    ''' Returns the date in ISO form "yyyy-MM-dd", which sorts the same way as text in SQLite as it
    ''' does as a date.
    ''' </summary>
    Public Function SQLDateStr(ByVal D As Date) As String
        ' D is a date
        If IsNothing(D) Then
            Return "1900-01-01"
        Else
            Return Format(D, "yyyy-MM-dd")
        End If
    End Function

    ''' <summary>
    ''' Uses HH, the 24-hour clock, so 3:05 PM becomes "15:05:00" and times from morning and
    ''' afternoon do not clash.
    ''' </summary>
    Public Function SQLDateTimeStr(ByVal D As Date) As String
        ' D is a date
        If IsNothing(D) Then
            Return "1900-01-01 00:00:00"
        Else
            Return Format(D, "yyyy-MM-dd HH:mm:ss")
        End If
    End Function

#End Region ' Convert Date to SQL Query String

#Region "Convert Boolean to SQL Query String"

    ''' <summary>
    ''' In VB, CInt(True) is -1, so Math.Abs maps True to 1 and False stays 0, which matches the 0/1
    ''' values the boolean columns hold.
    ''' </summary>
    Public Function SQLBooleanInt(ByVal B As Boolean) As Integer
        ' B is a Boolean
        Return Math.Abs(CInt(B = True))
    End Function

#End Region ' Convert Boolean to SQL Query String

#End Region ' SQL Strings

#End Region ' Fill General Data

#Region "Special Update Values"

    '  The following are updates to make when new variables are added to a table.
    Public Function DBUpdateFeedDataTable() As String
        Call OpenSQLConnectionWithPW("", "")
        ' A FeedData already in the new layout has no LastEditedBy column and needs no update.
        If CLng(New SQLiteCommand("SELECT COUNT(*) FROM pragma_table_info('FeedData') WHERE name = 'LastEditedBy';", SQLConn).ExecuteScalar()) = 0 Then Return "OK"

        Dim CreateStr As String
        Dim Command As SQLiteCommand
        Dim SQLTrans As SQLiteTransaction
        ' Dropping any FeedDataNew left from an earlier run first means the CREATE below cannot
        ' fail because the table already exists.
        CreateStr = "DROP TABLE IF EXISTS FeedDataNew;"
        ' Every step down to the rename shares this transaction, so any failure rolls back to the
        ' original FeedData with its data unchanged.
        SQLTrans = SQLConn.BeginTransaction()
        Command = SQLConn.CreateCommand()
        Command.Transaction = SQLTrans
        Try
            Command.CommandText = CreateStr
            Command.ExecuteNonQuery()
            ' FeedName, Source, SourceID and Mill_ID are NOT NULL here, so an old row holding NULL
            ' in any of them makes the INSERT fail and the whole rebuild roll back. Duplicate
            ' FeedIDs would fail the same way on the primary key.
            CreateStr = "CREATE TABLE 'FeedDataNew' ( " & _
                    "'FeedID' integer NOT NULL, " & _
                    "'FeedName' nvarchar(255) NOT NULL, " & _
                    "'Source' nvarchar(255) NOT NULL, " & _
                    "'SourceID' nvarchar(255) NOT NULL, " & _
                    "'Mill_ID' nvarchar(255) NOT NULL, " & _
                    "'JALNENEX_ID' nvarchar(255), " & _
                    "'FeedType' nvarchar(255), " & _
                    "'VaryDM' boolean NOT NULL DEFAULT 0, " & _
                    "'WorkingPrice' float(12,2), " & _
                    "'Purchased' boolean NOT NULL DEFAULT 1, " & _
                    "'OnFarm' boolean NOT NULL DEFAULT 1, " & _
                    "'Available' boolean NOT NULL DEFAULT 1, " & _
                    "'Density' float(12,2), " & _
                    "'FeedDataSource' nvarchar(255), " & _
                    "'LastUpdateDate' date, " & _
                    "'Notes' text, " & _
                    "'EditedBy' nvarchar(255), " & _
                    "'Price_LastUpdateDate' date, " & _
                    "'DM' float(12,2), " & _
                    "'Conc' float(12,2), " & _
                    "'CP' float(12,2), " & _
                    "'ADIP' float(12,2), " & _
                    "'NDIP' float(12,2), " & _
                    "'NFC' float(12,2), " & _
                    "'NDF' float(12,2), " & _
                    "'Lignin' float(12,2), " & _
                    "'Ash' float(12,2), " & _
                    "'EE' float(12,2), " & _
                    "'TFA_EE' float(12,2), " & _
                    "'TFA_DM' float(12,2), " & _
                    "'C12_0' float(12,2), " & _
                    "'C14_0' float(12,2), " & _
                    "'C16_0' float(12,2), " & _
                    "'C16_1' float(12,2), " & _
                    "'C18_0' float(12,2), " & _
                    "'C18_1_Trans' float(12,2), " & _
                    "'C18_1_Cis' float(12,2), " & _
                    "'C18_2' float(12,2), " & _
                    "'C18_3' float(12,2), " & _
                    "'OtherLipid' float(12,2), " & _
                    "'Ca' float(12,2), " & _
                    "'P' float(12,2), " & _
                    "'Prot_A_ID' float(12,2), " & _
                    "'Prot_B1_ID' float(12,2), " & _
                    "'Prot_B2_ID' float(12,2), " & _
                    "'Inputted_NEm' float(12,2), " & _
                    "'Inputted_NEg' float(12,2), " & _
                    "'Inputted_TDN' float(12,2), " & _
                    "'PAF' float(12,2), " & _
                    "'CoProduct' float(12,2), " & _
                    "'L1_TDN_1X' float(12,2), " & _
                    "'L1_DE_1X' float(12,2), " & _
                    "'L1_ME_1X' float(12,2), " & _
                    "'L1_NEm_1X' float(12,2), " & _
                    "'L1_NEg_1X' float(12,2), " & _
                    "PRIMARY KEY('FeedID') " & _
                    ")"
            Command.CommandText = CreateStr
            Command.ExecuteNonQuery()

            ' The copy matches columns by position, so this SELECT list must keep the same order
            ' as the CREATE list above. LastEditedBy goes to EditedBy, NEm and NEg go to
            ' Inputted_NEm and Inputted_NEg, and every column that is new in this layout is filled
            ' with 0.
            CreateStr = "INSERT INTO FeedDataNew " & _
                    "SELECT " & _
                    "FeedID, " & _
                    "FeedName, " & _
                    "Source, " & _
                    "SourceID, " & _
                    "Mill_ID, " & _
                    "JALNENEX_ID, " & _
                    "FeedType, " & _
                    "VaryDM, " & _
                    "WorkingPrice, " & _
                    "Purchased, " & _
                    "OnFarm, " & _
                    "Available, " & _
                    "Density, " & _
                    "FeedDataSource, " & _
                    "LastUpdateDate, " & _
                    "Notes, " & _
                    "LastEditedBy As EditedBy, " & _
                    "Price_LastUpdateDate, " & _
                    "DM, " & _
                    "0 As Conc, " & _
                    "CP, " & _
                    "0 As ADIP, " & _
                    "0 As NDIP, " & _
                    "0 As NFC, " & _
                    "0 As NDF, " & _
                    "0 As Lignin, " & _
                    "0 As Ash, " & _
                    "EE, " & _
                    "0 As TFA_EE, " & _
                    "0 As TFA_DM, " & _
                    "0 As C12_0, " & _
                    "0 As C14_0, " & _
                    "0 As C16_0, " & _
                    "0 As C16_1, " & _
                    "0 As C18_0, " & _
                    "0 As C18_1_Trans, " & _
                    "0 As C18_1_Cis, " & _
                    "0 As C18_2, " & _
                    "0 As C18_3, " & _
                    "0 As OtherLipid, " & _
                    "Ca, " & _
                    "P, " & _
                    "0 As Prot_A_ID, " & _
                    "0 As Prot_B1_ID, " & _
                    "0 As Prot_B2_ID, " & _
                    "NEm As Inputted_NEm, " & _
                    "NEg As Inputted_NEg, " & _
                    "0 As Inputted_TDN, " & _
                    "0 As PAF, " & _
                    "0 As CoProduct, " & _
                    "0 As L1_TDN_1X, " & _
                    "0 As L1_DE_1X, " & _
                    "0 As L1_ME_1X, " & _
                    "0 As L1_NEm_1X, " & _
                    "0 As L1_NEg_1X " & _
                    "FROM FeedData;"
            Command.CommandText = CreateStr
            Command.ExecuteNonQuery()

            ' The old table is dropped only after its rows have been copied, and the rename then
            ' gives the new table the FeedData name that other queries use.
            CreateStr = "DROP TABLE FeedData;"
            Command.CommandText = CreateStr
            Command.ExecuteNonQuery()

            CreateStr = "ALTER TABLE FeedDataNew RENAME TO FeedData;"
            Command.CommandText = CreateStr
            Command.ExecuteNonQuery()

            SQLTrans.Commit()
        Catch ex As Exception
            SQLTrans.Rollback()
            Command.Dispose()

            Dim ErrMsg As Integer = _
            MessageBox.Show(RM.GetString("An error occurred when trying to update the FeedData Table definition in the database.") & vbCrLf & vbCrLf & _
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & _
                            ex.Message & vbCrLf & vbCrLf & _
                            RM.GetString("Please try again."), _
                            RM.GetString("Error Updating FeedData Table in Database"), _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            ' The caller gets this text instead of "OK", and after the rollback the table is still
            ' in its old layout.
            Return "Error Updating FeedData Table"
        End Try

        Command.Dispose()

        Return "OK"

    End Function

    Public Sub DBPRAGMAForeignKeys(ByVal PRAGMACMD As String)
        Dim Command As SQLiteCommand
        Dim Res As Object = 999

        Call OpenSQLConnectionWithPW("", "")

        Command = New SQLiteCommand(PRAGMACMD, SQLConn)

        Try
            Command.CommandText = PRAGMACMD
            Res = Command.ExecuteNonQuery()
        Catch ex As Exception
            Command.Dispose()
            Dim ErrMsg As Integer = _
            MessageBox.Show(RM.GetString("An error occurred when trying to add a Feedlot to the database.") & vbCrLf & vbCrLf & _
                            RM.GetString("The exception was:") & vbCrLf & vbCrLf & _
                            ex.Message & vbCrLf & vbCrLf & _
                            RM.GetString("Please try again."), _
                            RM.GetString("Error Adding Feedlot to Database"), _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
        Command.Dispose()

    End Sub

#End Region ' Special Update Values

#End Region ' Setup Database Operations

End Module
