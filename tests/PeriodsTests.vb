Imports System.Windows.Forms

''' <summary>
''' The Cattle Groups screen's period buttons, Delete Group and its economic template selector, clicked on the
''' shown screen over a feedlot the test makes; a prompt is answered as a user would answer it.
''' </summary>
Public Class PeriodsTests

    ''' <summary>
    ''' The group's periods as the feedlot file holds them, as the screens read them on reopening.
    ''' </summary>
    Private Shared Function StoredPeriods(CG As clsCattleGroup) As List(Of clsPeriods)
        Return FillCattleGroups(CG.GroupID, "", DefaultDate).Single().Periods
    End Function

    ''' <summary>
    ''' Shows the screen and returns the group it shows.
    ''' </summary>
    Private Shared Function Open(F As ScreenFeedlot, Screen As frmCattleGroupsMultiTabSpread) As clsCattleGroup
        F.Show(Screen)
        Return CattleGroups.Single(Function(g) g.GroupID = Screen.comboCattleGroup.SelectedValue)
    End Function

    ''' <summary>
    ''' Create Period, answered with a name: the new period follows on from the last one and takes
    ''' the environmental template's conditions.
    ''' </summary>
    <Fact>
    Public Sub CreatePeriodChainsFromThePeriodBefore()
        Using F As New ScreenFeedlot(), Screen As New frmCattleGroupsMultiTabSpread()
            Dim CG As clsCattleGroup = Open(F, Screen)
            Dim Before As clsPeriods = CG.Periods.Last

            Answering(AddressOf Screen.TSBCreatePeriod.PerformClick, "P3|OK")

            Dim Created As clsPeriods = CG.Periods.Last
            Assert.Equal("P3", Created.PeriodName)
            Assert.Equal(Before.PeriodEndDate.AddDays(1), Created.PeriodStartDate)
            Assert.Equal(Before.PeriodEndNumAnimals, Created.PeriodStartNumAnimals)
            Assert.Equal(Before.PeriodOutWeight, Created.PeriodInWeight, 2)
            ' The template's temperature of the period's middle day, not the one before's.
            Dim MidDay As Date = Created.PeriodStartDate.AddDays(Created.PeriodDays / 2)
            Assert.Equal(CSng(Env_Templates(0).GetEnvDataOnDate("Temp", MidDay)), Created.PeriodTemperature)
            Assert.NotEqual(Before.PeriodTemperature, Created.PeriodTemperature)
            Dim Stored As clsPeriods = StoredPeriods(CG).Single(Function(p) p.PeriodName = "P3")
            Assert.Equal(Created.PeriodStartDate, Stored.PeriodStartDate)
            Assert.Equal(Created.PeriodInWeight, Stored.PeriodInWeight, 2)
        End Using
    End Sub

    ''' <summary>
    ''' Copy and Cut, by the button on a cell of the period and from the button's list, then Paste:
    ''' the file holds the periods the screen shows, a cut period not until it is pasted.
    ''' </summary>
    <Fact>
    Public Sub CopyOrCutThenPasteLeavesTheFileAsShown()
        Using F As New ScreenFeedlot(), Screen As New frmCattleGroupsMultiTabSpread()
            Dim CG As clsCattleGroup = Open(F, Screen)
            Dim Sheet As FarPoint.Win.Spread.SheetView = Screen.fpsvCattleGroups
            Dim NameRow As Integer = Sheet.Rows.First(Function(r) CStr(r.Tag) = "PeriodName").Index
            Dim SelectCell = Sub(PeriodName As String) Sheet.SetActiveCell(NameRow, Enumerable.Range(0, Sheet.ColumnCount).First(Function(c) Sheet.Cells(NameRow, c).Text = PeriodName))
            Dim Shown = Function() CG.Periods.Select(Function(p) p.PeriodName & " " & p.PeriodStartDate.ToShortDateString())
            Dim Stored = Function() StoredPeriods(CG).Select(Function(p) p.PeriodName & " " & p.PeriodStartDate.ToShortDateString())
            Dim CutFromList = Sub(PeriodName As String)
                                  Screen.TSSBCutPeriod.ShowDropDown()
                                  Screen.TSSBCutPeriod.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = PeriodName).PerformClick()
                              End Sub

            SelectCell("P2")
            Screen.TSSBCopyPeriod.PerformButtonClick()
            Answering(AddressOf Screen.TSBPastePeriod.PerformClick, "P2 copy|OK")
            Assert.Equal({"P1", "P2", "P2 copy"}, CG.Periods.Select(Function(p) p.PeriodName))
            Assert.Equal(Shown(), Stored())

            SelectCell("P2")
            Screen.TSSBCutPeriod.PerformButtonClick()
            Assert.Equal(Shown(), Stored())
            Screen.TSBPastePeriod.PerformClick()
            Assert.Equal(Shown(), Stored())

            CutFromList("P2 copy")
            Assert.Equal(Shown(), Stored())
            Screen.TSBPastePeriod.PerformClick()
            Assert.Equal({"P1", "P2", "P2 copy"}, CG.Periods.Select(Function(p) p.PeriodName))
            Assert.Equal(Shown(), Stored())

            ' Cut from one group and pasted into the other, it stays there when the groups are saved again.
            CutFromList("P2 copy")
            Screen.comboCattleGroup.SelectedValue = F.Autumn.GroupID
            Screen.TSBPastePeriod.PerformClick()
            Screen.btnRunProjections.PerformClick()
            Assert.Equal(Shown(), Stored())
            CG = CattleGroups.Single(Function(g) g.GroupID = F.Autumn.GroupID)
            Assert.Equal({"P1", "P2", "P2 copy"}, CG.Periods.Select(Function(p) p.PeriodName))
            Assert.Equal(Shown(), Stored())
        End Using
    End Sub

    ''' <summary>
    ''' An arrival-date edit, then a head-count edit, on the group's column as a new user makes them:
    ''' both carry into the periods and are in the file when it is opened again.
    ''' </summary>
    <Fact>
    Public Sub GroupEditsCarryIntoThePeriodsAndTheFile()
        Using F As New ScreenFeedlot(), Screen As New frmCattleGroupsMultiTabSpread()
            Dim CG As clsCattleGroup = Open(F, Screen)

            EditGroupCell(Screen, CG.GroupName, "GroupArrivalDate", #2/1/2024#)
            EditGroupCell(Screen, CG.GroupName, "NumAnimalsPurchased", 125)

            DBLoadEntireFeedlot(F.DB.DBFile)
            Dim Stored As clsCattleGroup = CattleGroups.Single(Function(g) g.GroupID = CG.GroupID)
            Assert.Equal(#2/1/2024#, Stored.GroupArrivalDate)
            Assert.Equal(125L, Stored.NumAnimalsPurchased)
            Assert.Equal(#2/1/2024#, Stored.Periods(0).PeriodStartDate)
            Assert.Equal(Stored.Periods(0).PeriodEndDate.AddDays(1), Stored.Periods(1).PeriodStartDate)
            Assert.Equal(125L, Stored.Periods(0).PeriodStartNumAnimals)
        End Using
    End Sub

    ''' <summary>
    ''' Rename Period from the button's list, with another group made the same day, so that its
    ''' first period has the same name and start date: only the renamed period changes in the file.
    ''' </summary>
    <Fact>
    Public Sub RenamingAPeriodLeavesTheOtherGroupsPeriodAlone()
        Using F As New ScreenFeedlot(), Screen As New frmCattleGroupsMultiTabSpread()
            Quietly(Sub()
                        F.AddGroup("Twin", F.Spring.GroupArrivalDate)
                        DBLoadEntireFeedlot(F.DB.DBFile)
                    End Sub)
            Dim CG As clsCattleGroup = Open(F, Screen)
            Dim Other As clsCattleGroup = CattleGroups.Single(Function(g) g.GroupArrivalDate = CG.GroupArrivalDate AndAlso g.GroupID <> CG.GroupID)

            Screen.TSSBRenamePeriod.ShowDropDown()
            Answering(AddressOf Screen.TSSBRenamePeriod.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "P1").PerformClick, "Receiving|OK")

            Assert.Equal("Receiving", StoredPeriods(CG)(0).PeriodName)
            Assert.Equal("P1", StoredPeriods(Other)(0).PeriodName)
        End Using
    End Sub

    ''' <summary>
    ''' Delete Group from the button's list, with two groups of one name that arrived on different
    ''' days: the one chosen leaves the file, the other stays.
    ''' </summary>
    <Fact>
    Public Sub DeletingAGroupFromTheListTakesTheOneOfThatArrivalDate()
        Using F As New ScreenFeedlot(), Screen As New frmCattleGroupsMultiTabSpread()
            Quietly(Sub()
                        F.AddGroup("Autumn", #11/6/2023#)
                        DBLoadEntireFeedlot(F.DB.DBFile)
                    End Sub)
            Open(F, Screen)
            Dim Chosen As clsCattleGroup = CattleGroups.Last(Function(g) g.GroupName = "Autumn")

            Screen.TSSBDeleteGroup.ShowDropDown()
            Answering(AddressOf Screen.TSSBDeleteGroup.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Autumn -- " & Chosen.GroupArrivalDate).PerformClick, "Yes")

            Dim Kept As clsCattleGroup = FillCattleGroups(0, "", DefaultDate, True).Single(Function(g) g.GroupName = "Autumn")
            Assert.NotEqual(Chosen.GroupArrivalDate, Kept.GroupArrivalDate)
        End Using
    End Sub

    ''' <summary>
    ''' Choosing another economic template asks first: No leaves the group and the selector on the
    ''' group's template; Yes gives the group the template's prices and fees, in the file too.
    ''' </summary>
    <Fact>
    Public Sub AnEconomicTemplateIsAppliedToTheGroupOnlyWhenAgreed()
        Using F As New ScreenFeedlot(), Screen As New frmCattleGroupsMultiTabSpread()
            Global.JALNENEX.Feedlot.My.Settings.CurrentEconomicsID = F.Cheap.EconID
            Dim CG As clsCattleGroup = Open(F, Screen)
            Dim Names() As String = {"PurchasePrice", "YardageFee", "InterestOnAnimals", "InterestOnFeed", "TruckingInFee", "ProcessingInFee",
                "NumImplants", "ImplantCost", "BetaAgonistUsed", "SalePercentChoice", "SaleSelectPrice", "SaleChoicePrice", "TruckingOutFee", "SalesFee", "EconID"}
            Dim Prices = Function(Source As Object) Names.Select(Function(n) CallByName(Source, n, CallType.Get))

            Dim Asked As String = Answering(Sub() Screen.comboEconomics.SelectedValue = F.Dear.EconID, "No").Single()
            Assert.Contains("Dear", Asked)
            Assert.Equal(F.Cheap.EconID, Screen.comboEconomics.SelectedValue)
            Assert.Equal(Prices(F.Cheap), Prices(CG))

            Answering(Sub() Screen.comboEconomics.SelectedValue = F.Dear.EconID, "Yes")
            Assert.Equal(F.Dear.EconID, Screen.comboEconomics.SelectedValue)
            Assert.Equal(Prices(F.Dear), Prices(CG))
            Assert.Equal(Prices(F.Dear), Prices(FillCattleGroups(CG.GroupID, "", DefaultDate).Single()))
        End Using
    End Sub

End Class
