''' <summary>
''' The Recipes screen on a feedlot file the test makes: feeds added and a %DM edit, the refused
''' deletion of a recipe a period uses, and the recipe selector after "stay on this recipe" and
''' through delete, cut, copy, rename and reload.
''' </summary>
Public Class RecipesTests

    <Fact>
    Public Sub AddFeedsEditDMAndRefuseDeletingARecipeInUse()
        Using DB As New TestFeedlot()
            Dim Corn As New clsFeed("Test Corn", "TESTER", "00001", GetProMill_ID()) With {.DM = 88}
            Dim Silage As New clsFeed("Test Silage", "TESTER", "00002", GetProMill_ID()) With {.DM = 35}
            DBAddFeed(Corn)
            DBAddFeed(Silage)
            Dim Ration As New clsRecipe("Finisher", "TESTER")
            DBAddRecipe(Ration.Name, Ration.DateFormulated, Ration)
            Dim Steers As New clsCattleGroup("Steers", #3/1/2024#)
            Steers.Periods(0).PeriodRecipeName = "Finisher"
            DBAddCattleGroup(Steers.GroupName, Steers.GroupArrivalDate, Steers)

            OnScreen(Of frmRecipes)(
                Sub(Settings) Settings.RecipeDefinedBy = "perDM",
                Sub(Screen)
                    ' The OK of "Add Feeds to Recipe" hands the checked feeds to AddFeeds.
                    Screen.AddFeeds(New List(Of clsFeed) From {Corn, Silage})
                    Dim Sheet = Screen.fpsvRecipes
                    Sheet.Cells(0, 3).Value = 60
                    Screen.RecipeDataChanged(0, 3)
                    Sheet.Cells(1, 3).Value = 40
                    Screen.RecipeDataChanged(1, 3)

                    ' 60 / 0.88 of corn against 40 / 0.35 of silage: 37.4 and 62.6 % as fed.
                    Assert.Equal(37.37, CSng(Sheet.Cells(0, 4).Value), 2)
                    Assert.Equal(62.63, CSng(Sheet.Cells(1, 4).Value), 2)
                    Dim Stored As clsRecipe = FillRecipes(0, "", "GetAllRecipes").Single()
                    Assert.Equal({60.0!, 40.0!}, {Stored.perDM(Corn.ID), Stored.perDM(Silage.ID)})

                    ' The Steers' period feeds the recipe: Delete says so and keeps it.
                    Assert.Equal({"Cannot Delete Recipe"}, Answering(Sub() Screen.TSSBDeleteRecipe.PerformButtonClick(), "OK").Select(Function(d) d.Split(vbLf)(0)))
                    Assert.Equal(2, FillRecipes(0, "", "GetAllRecipes").Single().Feeds.Count)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub StayingOnAnIncompleteRecipeKeepsItInTheSelector()
        Using DB As New TestFeedlot()
            Dim Finisher As New clsRecipe("Finisher", "TESTER"), Starter As New clsRecipe("Starter", "TESTER")
            DBAddRecipe(Finisher.Name, Finisher.DateFormulated, Finisher)
            DBAddRecipe(Starter.Name, Starter.DateFormulated, Starter)

            ' The screen opens on Starter, which has no feeds; the saved combo position is Finisher's.
            OnScreen(Of frmRecipes)(
                Sub(Settings)
                    Settings.CurrentRecipeID = Starter.RecipeID
                    Settings.CurrentRecipeName = Starter.Name
                    Settings.CurrentRecipeSelectedIndex = 0
                End Sub,
                Sub(Screen)
                    Assert.Equal("Starter", Screen.ComboRecipe.SelectedItem)
                    ' Choosing Finisher, and Yes to complete Starter first.
                    Assert.Equal({"Incomplete Recipe"}, Answering(Sub() Screen.ComboRecipe.SelectedIndex = 0, "Yes").Select(Function(d) d.Split(vbLf)(0)))
                    Assert.Equal("Starter", Screen.ComboRecipe.SelectedItem)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TheSelectorFollowsTheShownRecipeThroughDeleteCutCopyRenameAndReload()
        Using DB As New TestFeedlot()
            Dim Rations = {"A1", "A2", "A3", "A4", "A5", "A6", "Grower", "Starter "}.Select(Function(n) New clsRecipe(n, "TESTER")).ToList()
            Rations.ForEach(Sub(r) DBAddRecipe(r.Name, r.DateFormulated, r))

            OnScreen(Of frmRecipes)(
                Sub(Settings) Settings.CurrentRecipeID = Rations(0).RecipeID,
                Sub(Screen)
                    ' Clicks the recipe Name in the button's "name -- date" dropdown.
                    Dim Pick = Sub(Button As Windows.Forms.ToolStripSplitButton, Name As String)
                                   Button.ShowDropDown()
                                   Button.DropDownItems.Cast(Of Windows.Forms.ToolStripItem)().First(Function(i) i.Text.StartsWith(Name & " -- ")).PerformClick()
                               End Sub
                    ' Each delete or cut of the recipe shown falls back to the first one left, never to
                    ' one already removed.
                    Answering(Sub() Screen.TSSBDeleteRecipe.PerformButtonClick(), "Yes")
                    Assert.Equal("A2", Screen.ComboRecipe.SelectedItem)
                    Answering(Sub() Pick(Screen.TSSBDeleteRecipe, "A2"), "Yes")
                    Assert.Equal("A3", Screen.ComboRecipe.SelectedItem)
                    Quietly(Sub() Screen.TSSBCutRecipe.PerformButtonClick())
                    Assert.Equal("A4", Screen.ComboRecipe.SelectedItem)
                    Quietly(Sub() Pick(Screen.TSSBCutRecipe, "A4"))
                    Assert.Equal("A5", Screen.ComboRecipe.SelectedItem)
                    Answering(Sub() Screen.TSSBDeleteRecipe.PerformButtonClick(), "Yes")
                    Assert.Equal("A6", Screen.ComboRecipe.SelectedItem)

                    ' Reading the dropdown's text drops the trailing space of "Starter ": Copy says it is not found.
                    Assert.Equal({"Recipe Not Found"}, Answering(Sub() Pick(Screen.TSSBCopyRecipe, "Starter "), "OK").Select(Function(d) d.Split(vbLf)(0)))
                    ' Renaming a recipe not shown leaves the selector on the one shown.
                    Answering(Sub() Pick(Screen.TSSBRenameRecipe, "Grower"), "Finisher|OK")
                    Assert.Equal("A6", Screen.ComboRecipe.SelectedItem)

                    ' A recipe imported elsewhere; choosing Finisher on coming back shows Finisher.
                    DBAddRecipe("B", Now, New clsRecipe("B", "TESTER"))
                    Screen.RefreshWht = RefreshWhat.ReLoad
                    RunPrivate(Screen, "frmRecipes_Enter", Screen, EventArgs.Empty)
                    Answering(Sub() Screen.ComboRecipe.SelectedItem = "Finisher", "No")
                    Assert.Equal("Finisher", ProgramSettings.CurrentRecipeName)
                End Sub)
        End Using
    End Sub

End Class
