''' <summary>
''' Feedlot files through the program's own routines, on files the test makes in a temp folder: a
''' new feedlot made from the empty-feedlot template, filled, closed and opened again, and the
''' database password taken off and put back.
''' </summary>
Public Class FeedlotFileTests

    <Fact>
    Public Sub CreateAddAndReopenAFeedlot()
        ' The program's settings, not the test assembly's own My.
        Dim Settings = Global.JALNENEX.Feedlot.My.Settings
        Dim OldFolder As String = Settings.JALNENEX_Feedlot_FolderPath
        Dim OldTemplate As String = Settings.EmptyDBPathAndName
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "FeedlotFileTest " & Guid.NewGuid().ToString("N"))
        Try
            VerboseLogging = False
            If RM Is Nothing Then RM = New clsResMgr("AMTSdotCattle", Path.GetTempPath())
            FormMain = New frmMain()
            ' The start-up step: folders under the data folder, the template restored into Misc.
            Settings.JALNENEX_Feedlot_FolderPath = Folder
            Set_Feedlot_Folder_Structure()
            Assert.True(File.Exists(Settings.EmptyDBPathAndName))

            ' Create_Farm's steps once the name is given.
            Dim DBFile As String = Current_Farms_Folder_Path & "\" & AddTimeDateStampToFarmName("North Pens", True)
            Create_Farm_DB(DBFile)
            OpenSQLConnectionWithPW(DBFile, SQLDBPassword)
            DBAddFeedlot("North Pens", Today, New clsFarm("North Pens", Today))
            DBLoadEntireFeedlot(DBFile)
            Assert.Equal("North Pens", CurFeedlot.FeedlotName)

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
        Finally
            SQLConn.Close()
            SQLConnStr = ""
            currentFarm = ""
            FormMain?.Dispose()
            FormMain = Nothing
            Settings.JALNENEX_Feedlot_FolderPath = OldFolder
            Settings.EmptyDBPathAndName = OldTemplate
            Settings.Save()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Try
                Directory.Delete(Folder, True)
            Catch ex As Exception
            End Try
        End Try
    End Sub

    <Fact>
    Public Sub RemoveAndAddTheDatabasePassword()
        Dim DBFile As String = Path.Combine(Path.GetTempPath(), "PasswordTest " & Guid.NewGuid().ToString("N") & ".jalnenex_gc")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Empty Feedlot.jalnenex_gc"), DBFile)
        Try
            VerboseLogging = False
            ' Opening the plain template copy adds the program's password.
            OpenSQLConnectionWithPW(DBFile, SQLDBPassword)
            Assert.False(OpensWithoutPassword(DBFile))

            ' Tools › Remove Database Password, with the file open as in the program.
            Assert.Equal(DBPWRemoveResult.RemovalCompleted, DBPasswordRemove(DBFile, SQLDBPassword))
            SQLConn.Close()
            Assert.True(OpensWithoutPassword(DBFile))
            Assert.Equal(DBPWStatus.NotProtected, DBPasswordStatus(DBFile, SQLDBPassword))

            ' Tools › Add Database Password.
            Assert.Equal(DBPWAddResult.AdditionCompleted, DBPasswordAdd(DBFile, SQLDBPassword))
            Assert.False(OpensWithoutPassword(DBFile))
            Assert.Equal(DBPWStatus.IsProtected, DBPasswordStatus(DBFile, SQLDBPassword))
        Finally
            SQLConn.Close()
            SQLConnStr = ""
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Try
                File.Delete(DBFile)
            Catch ex As Exception
            End Try
        End Try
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
