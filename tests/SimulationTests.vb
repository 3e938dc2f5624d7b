''' <summary>
''' The recipe-percentage edit of a period on the Simulation screen, run the way RecipeDataChanged
''' runs it for a recipe defined by DM, on a copy of the empty-feedlot template; and the screens
''' the Simulation opens on its group.
''' </summary>
Public Class SimulationTests

    <Fact>
    Public Sub EditingAPeriodsRecipePercentageIsStored()
        Using DB As New TestFeedlot()
            Assert.Equal(System.Data.ConnectionState.Open, SQLConn.State)

            ' Two feeds and a 60/40 DM recipe. The recipe rows are written directly; the period's
            ' recipe is then read as the program reads it.
            Dim Corn As New clsFeed("Test Corn", "TESTER", "00001", GetProMill_ID()) With {.DM = 88}
            Dim Silage As New clsFeed("Test Silage", "TESTER", "00002", GetProMill_ID()) With {.DM = 35}
            DBAddFeed(Corn)
            DBAddFeed(Silage)
            Dim RecipeID As Long = CLng(RunSQL("INSERT INTO Recipes (RecipeName, DateFormulated, DateLastEdited) VALUES (@Name, '2024-01-01', '2024-01-01'); SELECT last_insert_rowid();", "Test Ration"))
            For Each Fd In {New With {.Feed = Corn, .perDM = 60.0!}, New With {.Feed = Silage, .perDM = 40.0!}}
                RunSQL("INSERT INTO RecipeFeeds (RecipeID, FeedID, RecipeName, FeedName, Source, SourceID, Mill_ID, perDM) VALUES (@RecipeID, @FeedID, @RecipeName, @FeedName, @Source, @SourceID, @Mill_ID, @perDM);",
                       RecipeID, Fd.Feed.FeedID, "Test Ration", Fd.Feed.Name, Fd.Feed.Source, Fd.Feed.SourceID, Fd.Feed.Mill_ID, Fd.perDM)
            Next
            Dim Period As New clsPeriods("Period 1", #1/1/2024#) With {.PeriodRecipeName = "Test Ration"}
            Period.PeriodRecipe = FillRecipes(RecipeID, "", "GetOneRecipe").Single()

            ' The edit: the silage row of the period's column set to 50 % of DM.
            Period.PeriodRecipe.perDM(Silage.ID) = 50
            Period.PeriodRecipe.ReDefine_perAF_from_perDM(100)
            DBEditRecipeperDM(Period.PeriodRecipe.RecipeID, Period.PeriodRecipe.RecipeFeedID(Silage.ID), 50)

            ' Read back as LoadCattleGroup does after the edit: the new share is stored, the other is
            ' kept and the as-fed shares follow from the stored feeds.
            Dim Stored As clsRecipe = FillRecipes(RecipeID, "", "GetOneRecipe").Single()
            Assert.Equal(50.0!, Stored.perDM(Silage.ID))
            Assert.Equal(60.0!, Stored.perDM(Corn.ID))
            Assert.Equal(Period.PeriodRecipe.perAsFed(Silage.ID), Stored.perAsFed(Silage.ID), 3)
            ' 50 / 0.35 of silage against 60 / 0.88 of corn: about 67.7 % of the as-fed weight.
            Assert.Equal(67.7, Stored.perAsFed(Silage.ID), 1)
        End Using
    End Sub

    ''' <summary>
    ''' The Simulation's Cattle Group button and its Day Steps button open those screens on the
    ''' group the Simulation shows, though their lists are in another order: an arrival date
    ''' changed on Cattle Groups reorders the groups for the screens opened after it.
    ''' </summary>
    <Fact>
    Public Sub CattleGroupsAndDayStepsOpenOnTheSimulationsGroup()
        Using F As New ScreenFeedlot(), Groups As New frmCattleGroupsMultiTabSpread(), Steps As New frmDaySteps(), Simulation As New frmRecipesbyGroup()
            ' Kept as OpenFormOfSpecifiedType keeps the open screens; closing them clears these.
            FormCattleGroups = Groups
            FormDaySteps = Steps
            F.Show(Groups)
            F.Show(Steps)
            EditGroupCell(Groups, "Autumn", "GroupArrivalDate", #1/6/2025#)
            F.Show(Simulation)
            Quietly(Sub() Simulation.comboCattleGroup.SelectedValue = F.Spring.GroupID)
            Assert.Equal(1, Simulation.comboCattleGroup.SelectedIndex)

            Quietly(AddressOf Simulation.btnOpenCattleGroup.PerformClick)
            Quietly(AddressOf Simulation.TSBDaySteps.PerformClick)

            Assert.Equal("Spring", Groups.comboCattleGroup.SelectedItem.GroupName)
            Assert.Equal("Spring", Steps.comboCattleGroup.SelectedItem.GroupName)
        End Using
    End Sub

    ''' <summary>
    ''' Runs SQL on the open feedlot with Values bound in order to its @ parameters.
    ''' </summary>
    Private Shared Function RunSQL(SQL As String, ParamArray Values() As Object) As Object
        Using Cmd = SQLConn.CreateCommand()
            Cmd.CommandText = SQL
            Dim Names = System.Text.RegularExpressions.Regex.Matches(SQL, "@\w+")
            For i As Integer = 0 To Values.Length - 1
                Cmd.Parameters.AddWithValue(Names(i).Value, Values(i))
            Next
            Return Cmd.ExecuteScalar()
        End Using
    End Function

End Class
