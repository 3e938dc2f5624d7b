''' <summary>
''' Feedlot files through the program's own routines, on files the test makes in a temp folder: a
''' new feedlot made, filled, closed and opened again, saved under a new name, a cancelled Open,
''' and the database password taken off and put back.
''' </summary>
Public Class FeedlotFileTests

    <Fact>
    Public Sub CreateAddAndReopenAFeedlot()
        Using New TestDataFolder()
            ' File › Create Feedlot, with the name typed into its prompt: a folder separator is refused.
            Answering(AddressOf Create_Farm, "North/Pens|OK", "OK", "North Pens|OK")
            Dim DBFile As String = currentFarm
            Assert.Equal("North Pens", CurFeedlot.FeedlotName)
            ' The name that Day Steps' export and the other readers of the open feedlot take.
            Assert.Equal("North Pens", curFarmName)

            ' One economic template and one recipe, as their screens add them.
            DBAddEconomics("Spring Prices", #3/1/2024#, New clsEconomics("Spring Prices", #3/1/2024#))
            Dim Recipe As New clsRecipe("Finisher", CurFeedlot.Formulator)
            DBAddRecipe(Recipe.Name, Recipe.DateFormulated, Recipe)
            SQLConn.Close()
            currentFarm = ""
            ' A later start: the copy Load_Farm makes gets a new time stamp, not this file's name.
            Threading.Thread.Sleep(1100)

            ' File › Open after a restart, with the path as Mono's dialog gives it: a backup is
            ' kept and a new copy opened.
            Load_Farm(Path.GetFullPath(DBFile))
            Assert.True(File.Exists(Backup_Farms_Folder_Path & "\North Pens\" & Path.GetFileName(Path.GetFullPath(DBFile))))
            Assert.Equal("North Pens", CurFeedlot.FeedlotName)
            Assert.Contains(Economics, Function(x) x.EconName = "Spring Prices" AndAlso x.EconDate.Date = #3/1/2024#)
            Assert.Contains(Recipes, Function(x) x.Name = "Finisher")
        End Using
    End Sub

    <Fact>
    Public Sub SaveFeedlotAsWithTheNewName()
        Using Folder As New TestDataFolder()
            Answering(AddressOf Create_Farm, "East Pens|OK")
            Dim OldFile As String = currentFarm

            ' File › Save Feedlot As: a new file name, and Yes to making it the feedlot's name.
            Answering(AddressOf Save_Farm_As, Folder.FolderPath & "/West Pens|Save", "Yes")
            Assert.Equal("West Pens", GetCleanFarmName(currentFarm))
            Assert.Equal("West Pens", FillFeedlots("", True).Single().FeedlotName)
            ' The file saved from keeps its name.
            SQLConn.Close()
            OpenSQLConnectionWithPW(OldFile, SQLDBPassword)
            Assert.Equal("East Pens", FillFeedlots("", True).Single().FeedlotName)
        End Using
    End Sub

    ''' <summary>
    ''' File › Open cancelled: at start-up, with no feedlot open, only what works without one stays
    ''' offered; with a feedlot open, that one stays the current feedlot.
    ''' </summary>
    <Fact>
    Public Sub ACancelledOpenLeavesTheFeedlotAsItWas()
        Using New TestDataFolder()
            Answering(Sub() Load_Farm(""), "Cancel")
            Assert.False(FormMain.FeedlotToolStripMenuItem.Enabled)
            Assert.False(FormMain.RecipesToolStripMenuItem1.Enabled)

            Answering(AddressOf Create_Farm, "South Pens|OK")
            Dim OpenFile As String = currentFarm
            Answering(Sub() Load_Farm(""), "Cancel")
            Assert.Equal(OpenFile, currentFarm)
            Assert.True(FormMain.FeedlotToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveAndAddTheDatabasePassword()
        Using DB As New TestFeedlot()
            ' TestFeedlot's opening of the plain template copy adds the program's password.
            Assert.False(OpensWithoutPassword(DB.DBFile))

            ' Tools › Remove Database Password, with the file open as in the program.
            Assert.Equal(DBPWRemoveResult.RemovalCompleted, DBPasswordRemove(DB.DBFile, SQLDBPassword))
            SQLConn.Close()
            Assert.True(OpensWithoutPassword(DB.DBFile))
            Assert.Equal(DBPWStatus.NotProtected, DBPasswordStatus(DB.DBFile, SQLDBPassword))

            ' Tools › Add Database Password.
            Assert.Equal(DBPWAddResult.AdditionCompleted, DBPasswordAdd(DB.DBFile, SQLDBPassword))
            Assert.False(OpensWithoutPassword(DB.DBFile))
            Assert.Equal(DBPWStatus.IsProtected, DBPasswordStatus(DB.DBFile, SQLDBPassword))
        End Using
    End Sub

    ''' <summary>Whether a plain connection with no password can read the Feedlot table.</summary>
    Private Function OpensWithoutPassword(DBFile As String) As Boolean
        Using DB As New Data.SQLite.SQLiteConnection("Data Source=" & DBFile & ";")
            Try
                DB.Open()
                Using Cmd As New Data.SQLite.SQLiteCommand("SELECT COUNT(*) FROM Feedlot;", DB)
                    Cmd.ExecuteScalar()
                End Using
                Return True
            Catch ex As Data.SQLite.SQLiteException
                Return False
            End Try
        End Using
    End Function

End Class

''' <summary>
''' A data folder in the temp folder as the start-up step lays it out (Set_Feedlot_Folder_Structure),
''' a new main window and no feedlot open; Dispose closes the feedlot, clears its globals, puts
''' back the program's settings and main window (KeptSettings) and deletes the folder.
''' </summary>
Friend Class TestDataFolder
    Implements IDisposable

    Private ReadOnly Kept As New KeptSettings()
    Public ReadOnly FolderPath As String = Path.Combine(Path.GetTempPath(), "FeedlotFileTest " & Guid.NewGuid().ToString("N"))

    Public Sub New()
        VerboseLogging = False
        If RM Is Nothing Then RM = New clsResMgr("AMTSdotCattle", Path.GetTempPath())
        FormMain = New frmMain()
        ProgramSettings.JALNENEX_Feedlot_FolderPath = FolderPath
        Set_Feedlot_Folder_Structure()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SQLConn.Close()
        SQLConnStr = ""
        currentFarm = ""
        curFarmName = ""
        Kept.Dispose()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Try
            Directory.Delete(FolderPath, True)
        Catch ex As Exception
        End Try
    End Sub

End Class
