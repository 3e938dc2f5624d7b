Imports FarPoint.Win.Spread

''' <summary>
''' The period chaining of the group calculation, the head-count cascades, the profit projections
''' and day steps built from a group, and the Cattle Groups screen: a sheet edit written back to the
''' group and the feedlot file, the figures of its Feed Use, Profit Summary and Period Costs sheets,
''' and the group rerun when the mode is switched.
''' </summary>
Public Class CattleGroupsTests

    Public Sub New()
        ' The log folder of the installed program may not exist here.
        VerboseLogging = False
        If RM Is Nothing Then RM = New clsResMgr("AMTSdotCattle", Path.GetTempPath())
    End Sub

    ''' <summary>
    ''' 100 head of 300 bought on 1 March: 60 days at 1.5 a day, then 90 days at 2 a day, with 2 %
    ''' death loss in the first period.
    ''' </summary>
    Private Shared Function TwoPeriodGroup() As clsCattleGroup
        Dim CG As New clsCattleGroup("Test Group", #3/1/2024#)
        CG.NumAnimalsPurchased = 100
        CG.PurchaseInWeight = 300
        CG.PurchaseInAgeDays = 200
        CG.SaleOutWeight = 450
        CG.ProgramMode = "Accounting"
        Dim Recipe As New clsRecipe("Test Recipe", "")
        Dim P2 As New clsPeriods("P2", #1/1/2024#)
        CG.Periods.Add(P2)
        Dim ADGs() As Single = {1.5F, 2.0F}
        Dim Days() As Integer = {60, 90}
        For i As Integer = 0 To 1
            With CG.Periods(i)
                .PeriodName = "P" & (i + 1)
                .PeriodDays = Days(i)
                .PeriodInputtedADG = ADGs(i)
                .PeriodRecipe = Recipe
                .PeriodRecipeName = Recipe.Name
            End With
        Next
        CG.Periods(0).PeriodDeathLossPerc = 2
        Return CG
    End Function

    <Fact>
    Public Sub CalculationChainsEachPeriodFromTheOneBefore()
        Dim CG As clsCattleGroup = TwoPeriodGroup()

        CalculateAcctOrProj(CG)

        Dim P1 As clsPeriods = CG.Periods(0), P2 As clsPeriods = CG.Periods(1)
        Assert.Equal(300.0F, P1.PeriodInWeight)
        Assert.Equal(300.0F + 1.5F * 60, P1.PeriodOutWeight)
        Assert.Equal(P1.PeriodOutWeight, P2.PeriodInWeight)
        Assert.Equal(P1.PeriodEndDate.AddDays(1), P2.PeriodStartDate)
        Assert.Equal(98L, P2.PeriodStartNumAnimals)
        ' 390 after the first period, then 2 a day: the target of 450 is reached on day 90.
        Assert.Equal(90, CG.CalcTtlDaysToDesiredWeight)
        Assert.Equal(1, CG.CalcPeriodIndexOfDesiredWeight)
        Assert.Equal(#3/1/2024#.AddDays(90), CG.CalcDateOfDesiredWeight)
    End Sub

    <Fact>
    Public Sub TargetReachedInAnEarlierPeriodStillChainsTheLaterOnes()
        Dim CG As clsCattleGroup = TwoPeriodGroup()
        ' 300 at 1.5 a day reaches 360 on day 40, inside the first period.
        CG.SaleOutWeight = 360

        CalculateAcctOrProj(CG)

        ' What Target Weight reads to decide that the second period is the excess one.
        Assert.Equal(0, CG.CalcPeriodIndexOfDesiredWeight)
        Assert.Equal(40, CG.CalcTtlDaysToDesiredWeight)
        Assert.Equal(#3/1/2024#.AddDays(40), CG.CalcDateOfDesiredWeight)
        ' Until it is removed, the second period still follows on from the first, so the group's
        ' sale weight and totals are built from real figures.
        Assert.Equal(CG.Periods(0).PeriodOutWeight, CG.Periods(1).PeriodInWeight)
        Assert.Equal(CG.Periods(0).PeriodEndDate.AddDays(1), CG.Periods(1).PeriodStartDate)
        Assert.Equal(98L, CG.Periods(1).PeriodStartNumAnimals)
    End Sub

    <Fact>
    Public Sub HeadCountCascadesIntoTheLaterPeriods()
        Dim CG As clsCattleGroup = TwoPeriodGroup()

        CG.CascadeUpdatePeriodStartNumAnimals("P1", 200)
        Assert.Equal(200L, CG.Periods(0).PeriodStartNumAnimals)
        Assert.Equal(196L, CG.Periods(1).PeriodStartNumAnimals)

        CG.CascadeUpdatePeriodDeathLossPerc("P1", 5)
        Assert.Equal(190L, CG.Periods(1).PeriodStartNumAnimals)
    End Sub

    ''' <summary>
    ''' The centre cell of the Profit Projections grid, with the group's own prices as the medians,
    ''' is the group's own result; a dearer key ingredient lowers it, and the group is left as it was.
    ''' </summary>
    <Fact>
    Public Sub ProfitProjectionsCentreCellIsTheGroupsOwnResult()
        Dim CG As clsCattleGroup = TwoPeriodGroup()
        Dim Corn As New clsFeed("Test Corn", "TESTER", "00001", "TESTMILL") With {.DM = 88, .WorkingPrice = 250}
        ' Filled as FillRecipes fills a recipe read from the feedlot file.
        Dim Ration As New clsRecipe("Finisher", "")
        Ration.Feeds.Add(Corn) : Ration.PrevL1NEmDiscConc.Add(0) : Ration.RecipeFeedID.Add(1)
        Ration.perDM = New List(Of Single) From {100}
        Ration.ReDefine_perAF_from_perDM(0)
        For Each P As clsPeriods In CG.Periods
            P.PeriodRecipe = Ration
            P.PeriodRecipeName = Ration.Name
        Next
        CG.Periods(0).PeriodInputtedDMI = 8
        CG.Periods(1).PeriodInputtedDMI = 10
        CG.PurchaseInShrink = 4 : CG.SaleOutShrink = 2
        CG.PurchasePrice = 350 : CG.SaleChoicePrice = 300 : CG.SalePercentChoice = 100
        CG.YardageFee = 0.5 : CG.InterestOnAnimals = 8 : CG.InterestOnFeed = 6 : CG.SalesFee = 10
        ' Fewer head sold than the 98 left at the end: per head sold means per one of these 90.
        CG.NumAnimalsSold = 90
        CalculateAcctOrProj(CG)
        CG.PerformSummaryCalcs()

        ' Set up as ReCalcProfitProjections sets it up; each price range has 5 steps, centre 2.
        Dim PP As New clsProfitProjections(CG, "", #1/1/1900#)
        PP.KeyIngred = Corn
        PP.KeyIngredPriceMedian = 250 : PP.KeyIngredPriceInc = 20
        PP.PurchPriceMedian = 350 : PP.PurchPriceInc = 10
        PP.SalePriceMedian = 300 : PP.SalePriceInc = 10
        PP.RunProjections()

        Assert.Equal(CG.CalcNetIncome / 90, CG.CalcNetIncomePerHeadSold, 0.01)
        Assert.Equal(CG.CalcNetIncomePerHeadSold, PP.Profits(2, 2, 2), 0.05)
        Assert.Equal(CG.CalcBreakevenAvgSalesPrice, PP.BrkEvenSalePrice(2, 2), 0.01)
        Assert.Equal(CG.CalcBreakevenPurchPrice, PP.BrkEvenPurchPrice(2, 2), 0.01)
        Assert.True(PP.Profits(3, 2, 2) < PP.Profits(2, 2, 2))
        Assert.Equal(250.0F, DirectCast(CG.Periods(1).PeriodRecipe(Corn.ID), clsFeed).WorkingPrice)
        Assert.Equal(350.0F, CG.PurchasePrice)
    End Sub

    ''' <summary>
    ''' The Day Steps of the group in Accounting mode, as the Day Steps screen builds them: one row per
    ''' day from arrival (row 1), then a closing row with the weight and intake after the last day.
    ''' </summary>
    <Fact>
    Public Sub DayStepsFollowTheGroupDayByDay()
        Dim CG As clsCattleGroup = TwoPeriodGroup()
        CG.Periods(0).PeriodInputtedDMI = 8
        CG.Periods(1).PeriodInputtedDMI = 10
        CalculateAcctOrProj(CG)

        Dim Steps As New clsGroupDayStepsAcct(CG)

        Assert.Equal(150, Steps.Count)
        ' Day 61 is the first day of the second period.
        Assert.Equal("P2", Steps.PeriodName(61))
        Assert.Equal(CG.Periods(1).PeriodStartDate, Steps.StepDate(61))
        Assert.Equal(CG.Periods(1).PeriodInWeight, Steps.BodyWeight(61), 0.01)
        Assert.Equal(CG.CalcLastPeriodOutWeight, Steps.BodyWeight(151), 0.01)
        Assert.Equal(8 * 60 + 10 * 90, Steps.TotalDMFed(151), 0.01)
        Assert.Equal((8 * 60 + 10 * 90) / 150, Steps.GroupAvgDMFed, 0.01)

        ' A group of 450 days, the length the arrays are declared with.
        CG.Periods(1).PeriodDays = 390
        Dim FullLength As New clsGroupDayStepsAcct(CG)
        Assert.Equal(CG.CalcLastPeriodOutWeight, FullLength.BodyWeight(FullLength.Count + 1), 0.01)
    End Sub

    ''' <summary>
    ''' Runs Check on the Cattle Groups screen, opened in Accounting mode as the program opens it, on
    ''' the two-period group fed a ration of corn alone (88 % DM, 250 a ton as fed) at 8 of dry
    ''' matter a day in the first period and 10 in the second, stored in a test feedlot.
    ''' </summary>
    Private Shared Sub OnTheScreenOfAFedGroup(Check As Action(Of frmCattleGroupsMultiTabSpread))
        Dim Screen As frmCattleGroupsMultiTabSpread = Nothing
        Using DB As New TestFeedlot(), Kept As New KeptSettings()
            Try
                ProgramSettings.ProgramMode = "Accounting"
                DBAddFeedlot("Test Feedlot", Today, New clsFarm("Test Feedlot", Today))
                Dim Corn As New clsFeed("Test Corn", "TESTER", "00001", GetProMill_ID()) With {
                    .DM = 88, .WorkingPrice = 250, .Inputted_NEm = 2.2, .Inputted_NEg = 1.5}
                DBAddFeed(Corn)
                Dim Ration As New clsRecipe("Finisher", "")
                Ration.Feeds.Add(Corn) : Ration.PrevL1NEmDiscConc.Add(0) : Ration.RecipeFeedID.Add(0)
                Ration.perDM = New List(Of Single) From {100}
                DBAddRecipe(Ration.Name, Ration.DateFormulated, Ration)
                Dim CG As clsCattleGroup = TwoPeriodGroup()
                For Each P As clsPeriods In CG.Periods
                    P.PeriodRecipeName = Ration.Name
                Next
                CG.Periods(0).PeriodInputtedDMI = 8
                CG.Periods(1).PeriodInputtedDMI = 10
                CalculateAcctOrProj(CG)
                DBAddCattleGroup(CG.GroupName, CG.GroupArrivalDate, CG)

                ' Load_Farm's load, then the window opened as OpenFormOfSpecifiedType opens it.
                DBLoadEntireFeedlot(DB.DBFile)
                FormMain = New frmMain()
                Screen = New frmCattleGroupsMultiTabSpread()
                FormCattleGroups = Screen
                Screen.Show()
                Check(Screen)
            Finally
                Screen?.Dispose()
                FormCattleGroups = Nothing
            End Try
        End Using
    End Sub

    Private Shared Function RowLabelled(Sheet As SheetView, Label As String) As Integer
        Return Enumerable.Range(0, Sheet.RowCount).Last(Function(r) Trim(CStr(Sheet.Cells(r, 0).Value)) = Label)
    End Function

    ''' <summary>
    ''' The corn's row of the Feed Use sheet: its as-fed use is the dry matter the group ate (100
    ''' head for 60 days at 8, then 98 head for 90 days at 10) over the corn's 88 % DM, shown per head
    ''' sold and per group.
    ''' </summary>
    <Fact>
    Public Sub FeedUseSheetShowsEachFeedsAsFedUse()
        OnTheScreenOfAFedGroup(
            Sub(Screen)
                Dim Sheet As SheetView = Screen.fpsvFeedUse
                Dim Row As Integer = RowLabelled(Sheet, "Test Corn")
                Dim AsFed As Single = (100 * 60 * 8 + 98 * 90 * 10) / 0.88F
                Assert.Equal(DisplayWeight(AsFed / 98), CSng(Sheet.Cells(Row, 3).Value), 0.01)
                Assert.Equal(DisplayTon(AsFed / 1000), CSng(Sheet.Cells(Row, 6).Value), 0.001)
            End Sub)
    End Sub

    ''' <summary>
    ''' The group's feed cost, the corn it ate at 250 a ton as fed: the Total Feed Cost of the Profit
    ''' Summary sheet, and on the Period Costs sheet each period's feed cost per group and their
    ''' total.
    ''' </summary>
    <Fact>
    Public Sub ProfitSummaryAndPeriodCostsShowTheGroupsFeedCost()
        OnTheScreenOfAFedGroup(
            Sub(Screen)
                Dim Cost1 As Single = 100 * 60 * 8 / 0.88F * 0.25F, Cost2 As Single = 98 * 90 * 10 / 0.88F * 0.25F
                Dim Summary As SheetView = Screen.fpsvProfitSummary
                Assert.Equal(Cost1 + Cost2, CSng(Summary.Cells(RowLabelled(Summary, "Total Feed Cost"), 1).Value), 0.01)
                ' The last Feed Cost row is the one per group.
                Dim Costs As SheetView = Screen.fpsvPeriodCosts
                Dim Row As Integer = RowLabelled(Costs, "Feed Cost")
                Assert.Equal(Cost1, CSng(Costs.Cells(Row, 1).Value), 0.01)
                Assert.Equal(Cost2, CSng(Costs.Cells(Row, 2).Value), 0.01)
                Assert.Equal(Cost1 + Cost2, CSng(Costs.Cells(Row, 3).Value), 0.01)
            End Sub)
    End Sub

    ''' <summary>
    ''' Mode › Projection with the screen open: the group is rerun on the projected gains, shown in
    ''' the Projected ADG row the switch brings up, and the second period now starts from the weight
    ''' those give, no longer from the inputted 1.5 a day.
    ''' </summary>
    <Fact>
    Public Sub ModeSwitchRerunsTheOpenGroupOnTheOtherBasis()
        OnTheScreenOfAFedGroup(
            Sub(Screen)
                Dim Sheet As SheetView = Screen.fpsvCattleGroups
                Dim InWeight As Row = Sheet.Rows.First(Function(r) CStr(r.Tag) = "PeriodInWeight")
                Dim ProjectedADG As Row = Sheet.Rows.First(Function(r) CStr(r.Tag) = "PeriodProjectedADG")
                Assert.Equal(DisplayWeight(300 + 1.5F * 60), CSng(Sheet.Cells(InWeight.Index, 2).Value), 0.01)

                Global.JALNENEX.Feedlot.My.Settings.ProgramMode = "Projection"
                ReProjectOpenForms()

                Assert.True(ProjectedADG.Visible)
                Dim ADG As Single = CSng(Sheet.Cells(ProjectedADG.Index, 1).Value)
                Assert.NotEqual(DisplayWeight(1.5F), ADG, 2)
                Assert.Equal(DisplayWeight(300) + 60 * ADG, CSng(Sheet.Cells(InWeight.Index, 2).Value), 0.01)
            End Sub)
    End Sub

    <Fact>
    Public Sub SheetEditIsWrittenBackToTheGroupAndTheFeedlotFile()
        Using DB As New TestFeedlot()
            Dim CG As clsCattleGroup = TwoPeriodGroup()
            DBAddCattleGroup(CG.GroupName, CG.GroupArrivalDate, CG)
            CattleGroups = New List(Of clsCattleGroup) From {CG}

            Using Screen As New frmCattleGroupsMultiTabSpread()
                Screen.DrawForm()
                Dim Sheet As SheetView = Screen.fpsvCattleGroups
                Dim Row As Integer = Sheet.Rows.First(Function(r) CStr(r.Tag) = "NumAnimalsPurchased").Index
                Sheet.Cells(Row, 1).Value = 150
                Screen.CattleGroupsDataChanged(Row, 1)
            End Using

            Assert.Equal(150L, CG.NumAnimalsPurchased)
            Assert.Equal(150L, CG.Periods(0).PeriodStartNumAnimals)
            Dim Stored As clsCattleGroup = FillCattleGroups(0, "", DefaultDate, True).Single(Function(g) g.GroupID = CG.GroupID)
            Assert.Equal(150L, Stored.NumAnimalsPurchased)
        End Using
    End Sub

End Class
