Imports System.Configuration
Imports System.Windows.Forms

''' <summary>
''' The Recipes screen on a feedlot file the test makes: feeds added and a %DM edit, the refused
''' deletion of a recipe a period uses, and the recipe selector after "stay on this recipe".
''' </summary>
Public Class RecipesTests

    ''' <summary>
    ''' Runs Run while answering the modal dialogs it shows (MessageBox, InputBox) in turn with
    ''' Answers: a String is typed into the dialog's text box and OK pressed, a DialogResult is
    ''' pressed. A dialog past the last answer is cancelled. Returns the titles of the dialogs.
    ''' </summary>
    Friend Shared Function Answering(Run As Action, ParamArray Answers() As Object) As List(Of String)
        Dim Titles As New List(Of String)
        Using Clock As New Timer With {.Interval = 50}
            AddHandler Clock.Tick,
                Sub()
                    Dim Dlg As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.DialogResult = DialogResult.None)
                    If Dlg Is Nothing Then Exit Sub
                    Dim Answer As Object = If(Titles.Count < Answers.Length, Answers(Titles.Count), DialogResult.Cancel)
                    Titles.Add(Dlg.Text)
                    If TypeOf Answer Is String Then
                        Dlg.Controls.OfType(Of TextBox)().Single().Text = Answer
                        Answer = DialogResult.OK
                    End If
                    Dlg.DialogResult = Answer
                End Sub
            Clock.Start()
            Run()
        End Using
        Return Titles
    End Function

    ''' <summary>
    ''' Shows a new screen of type T on the open feedlot, as OpenFormOfSpecifiedType does but outside
    ''' the main window, which is not shown here; Setup first sets the program's settings the
    ''' screen opens with. Runs Test on the screen, then closes it and puts back the settings and
    ''' the main window.
    ''' </summary>
    Friend Shared Sub OnScreen(Of T As {Form, New})(Setup As Action(Of Global.JALNENEX.Feedlot.My.MySettings), Test As Action(Of T))
        Dim Settings = Global.JALNENEX.Feedlot.My.Settings
        Dim Kept = Settings.PropertyValues.Cast(Of SettingsPropertyValue)().ToDictionary(Function(p) p.Name, Function(p) p.PropertyValue)
        FormMain = New frmMain()
        Dim Screen As T = Nothing
        Try
            Setup(Settings)
            Screen = New T()
            Screen.Show()
            Application.DoEvents()
            Test(Screen)
        Finally
            Answering(Sub() Screen?.Close())
            FormMain.Dispose()
            FormMain = Nothing
            For Each Setting In Kept
                Settings(Setting.Key) = Setting.Value
            Next
            Settings.Save()
        End Try
    End Sub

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
                    Assert.Equal({"Cannot Delete Recipe"}, Answering(Sub() Screen.TSSBDeleteRecipe.PerformButtonClick(), DialogResult.OK))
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
                    Assert.Equal({"Incomplete Recipe"}, Answering(Sub() Screen.ComboRecipe.SelectedIndex = 0, DialogResult.Yes))
                    Assert.Equal("Starter", Screen.ComboRecipe.SelectedItem)
                End Sub)
        End Using
    End Sub

End Class
