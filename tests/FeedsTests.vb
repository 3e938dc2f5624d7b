''' <summary>
''' The add, edit and delete path of the Feeds screen, run through the program's own database
''' routines on a copy of the empty-feedlot template.
''' </summary>
Public Class FeedsTests

    <Fact>
    Public Sub AddEditRenameAndDeleteAFeed()
        Using DB As New TestFeedlot()
            Assert.Equal(System.Data.ConnectionState.Open, SQLConn.State)

            ' Add: DBAddFeed fills in the new FeedID.
            Dim Fd As New clsFeed("Test Corn", "TESTER", "00001", GetProMill_ID())
            DBAddFeed(Fd)
            Assert.True(Fd.FeedID > 0)

            ' Edit a value, then rename, as a grid edit does.
            DBEditFeed(Fd, "WorkingPrice", 150.5!, "TESTER", False)
            Fd.Name = "Test Barley"
            DBEditFeed(Fd, "FeedName", Fd.Name, "TESTER", False)
            DBUpdateProFeedIDInRecipeFeeds(Fd)

            Dim Stored As clsFeed = FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds", DBSortOrder.NameAscending).Single(Function(f) f.FeedID = Fd.FeedID)
            Assert.Equal("Test Barley", Stored.Name)
            Assert.Equal(150.5!, Stored.WorkingPrice)
            Assert.Equal("TESTER", Stored.LastEditedBy)

            ' Delete: allowed because no recipe uses the feed.
            Assert.Empty(DBGetRecipesContainingFeed("RecipeName", Fd.FeedID))
            DBDeleteFeedFromRecipeFeeds(Fd.FeedID)
            DBDeleteFeed(Fd.FeedID)
            Assert.DoesNotContain(FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds", DBSortOrder.NameAscending), Function(f) f.FeedID = Fd.FeedID)
        End Using
    End Sub

    ''' <summary>
    ''' A feed with no heat-damaged protein (ADIP 0) counts all its CP as truly digestible, as the
    ''' ADIP discounts give at 0, and its energy follows from that.
    ''' </summary>
    <Fact>
    Public Sub AFeedWithoutADIPCountsAllItsProteinAsDigestible()
        Dim Fd As New clsFeed("Test Corn", "TESTER", "00001", "TESTMILL") With {.CP = 15, .ADIP = 0}
        Assert.Equal(15.0F, Fd.tdCP, 3)
    End Sub

    <Fact>
    Public Sub AFeedARecipeUsesIsFoundBeforeItIsDeleted()
        Using DB As New TestFeedlot()
            Dim Corn As New clsFeed("Test Corn", "TESTER", "00001", GetProMill_ID())
            Dim Hay As New clsFeed("Test Hay", "TESTER", "00002", GetProMill_ID())
            DBAddFeed(Corn)
            DBAddFeed(Hay)

            ' A recipe made as the Recipes screen's Create makes it, and the corn added to it as
            ' that screen's AddFeeds adds a feed.
            Dim Ration As New clsRecipe("Finisher", "TESTER")
            DBAddRecipe(Ration.Name, Ration.DateFormulated, Ration)
            Ration.Feeds.Add(Corn) : Ration.perDM.Add(0) : Ration.perAsFed.Add(0) : Ration.RecipeFeedID.Add(-1) : Ration.PrevL1NEmDiscConc.Add(0)
            DBAddRecipeFeed(Ration, 0)

            ' The check Delete makes first: the corn is held by the recipe, so it is refused; the
            ' hay is in no recipe.
            Assert.Equal({"Finisher"}, DBGetRecipesContainingFeed("RecipeName", Corn.FeedID))
            Assert.Empty(DBGetRecipesContainingFeed("RecipeName", Hay.FeedID))
        End Using
    End Sub

    <Fact>
    Public Sub TheTypeFilterShowsWhatTheFileHoldsAfterRecipesReloadsTheSharedFeeds()
        Dim OldFeedlot As clsFarm = CurFeedlot
        Try
            Using Kept As New KeptSettings(), DB As New TestFeedlot()
                FormMain = New frmMain()
                CurFeedlot = New clsFarm("North Pens", Today)
                SetupCellTypes()
                Dim Corn As New clsFeed("Test Corn", "TESTER", "00001", GetProMill_ID())
                Corn.FeedType = "Energy"
                DBAddFeed(Corn)
                Using Screen As New frmFeeds()
                    Screen.Show()
                    ' Recipes' Add Feeds to Recipe reloads the shared list, then the type is changed here.
                    Feeds = FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds", DBSortOrder.NameAscending)
                    Dim TypeCol As Integer = Screen.fpsvFeeds.Columns.Cast(Of FarPoint.Win.Spread.Column)().First(Function(c) CStr(c.Tag) = "FeedType").Index
                    Screen.fpsvFeeds.Cells(0, TypeCol).Value = "Plant Protein"
                    RunPrivate(Screen, "FeedDataChanged", 0, TypeCol)

                    Screen.comboFeedTypes.SelectedItem = "Plant Protein"
                    Assert.Equal(1, Screen.fpsvFeeds.RowCount)
                    Assert.Equal("Test Corn", Screen.fpsvFeeds.Cells(0, TypeCol - 1).Value)
                End Using
            End Using
        Finally
            CurFeedlot = OldFeedlot
        End Try
    End Sub

    <Fact>
    Public Sub FeedbankNamesLeaveOutTheFolderAndTheNeutralMessagesReadAsText()
        Dim OldFolder As String = Feedbanks_Folder_Path, OldResMgr = ResMgr
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "Feedbanks " & Guid.NewGuid().ToString("N"))
        Try
            ' The folder as mod_Main builds it, with "\"; Mono lists the files with "/".
            Directory.CreateDirectory(Folder)
            File.WriteAllText(Path.Combine(Folder, "North Hay.jalnenex_feedbank"), "")
            Feedbanks_Folder_Path = Path.GetDirectoryName(Folder) & "\" & Path.GetFileName(Folder)
            Assert.Equal({"North Hay"}, Get_Feedbanks_List())

            ' The strings file beside the program, read as SetRegionalData reads it.
            Dim Strings As New clsResMgr("AMTSdotCattle", Resources_Folder_Path)
            Assert.StartsWith("It has been removed", Strings.GetString("RemoveFeedbank_Msg"))
        Finally
            Feedbanks_Folder_Path = OldFolder
            ResMgr = OldResMgr
            Directory.Delete(Folder, True)
        End Try
    End Sub

End Class
