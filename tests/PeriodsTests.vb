Imports System.Configuration
Imports System.Windows.Forms

''' <summary>
''' The Cattle Groups screen's period buttons and its economic template selector, clicked on the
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

            Answering(AddressOf Screen.TSBCreatePeriod.PerformClick, "P3")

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
            Answering(AddressOf Screen.TSBPastePeriod.PerformClick, "P2 copy")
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

''' <summary>
''' A temp feedlot (TestFeedlot) for the screens' tests, in Projection mode as installed: a recipe,
''' two economic templates and two cattle groups of two periods each on the cheaper one, loaded
''' as Load_Farm loads the file; an environmental template and the main window the screens report
''' to. Dispose closes the screens and puts back the settings, templates and main window it found.
''' </summary>
Friend Class ScreenFeedlot
    Implements IDisposable

    Public ReadOnly DB As New TestFeedlot()
    Public Cheap As New clsEconomics("Cheap", #1/1/2024#)
    Public Dear As New clsEconomics("Dear", #2/1/2024#) With {
        .PurchasePrice = 3.1, .YardageFee = 0.55, .InterestOnAnimals = 7, .InterestOnFeed = 6.5, .TruckingInFee = 4,
        .ProcessingInFee = 9, .NumImplants = 2, .ImplantCost = 3.5, .BetaAgonistUsed = True, .SalePercentChoice = 70,
        .SaleSelectPrice = 2.4, .SaleChoicePrice = 2.6, .TruckingOutFee = 5, .SalesFee = 11}
    ''' <summary>Spring arrived last, so the screens list it first.</summary>
    Public Autumn, Spring As clsCattleGroup
    Private ReadOnly Settings = Global.JALNENEX.Feedlot.My.Settings
    Private ReadOnly SavedSettings As New Dictionary(Of String, Object)
    Private ReadOnly SavedEnv As List(Of clsMonthly_ENV_Template) = Env_Templates
    Private ReadOnly SavedMain As frmMain = FormMain

    Public Sub New()
        For Each P As SettingsProperty In Settings.Properties
            SavedSettings(P.Name) = Settings(P.Name)
        Next
        Settings.ProgramMode = "Projection"
        Quietly(Sub()
                    DBAddFeedlot("Test Feedlot")
                    Dim Corn As New clsFeed("Test Corn", "TESTER", "00001", GetProMill_ID()) With {
                        .DM = 88, .WorkingPrice = 250, .Inputted_NEm = 2, .NEm = 2, .Inputted_NEg = 1.3, .NEg = 1.3}
                    DBAddFeed(Corn)
                    Dim Ration As New clsRecipe("Finisher", New ArrayList From {Corn}, New List(Of Single) From {8})
                    Ration.RecipeFeedID.Add(0)
                    DBAddRecipe(Ration.Name, Ration.DateFormulated, Ration)
                    DBAddEconomics(Cheap.EconName, Cheap.EconDate, Cheap)
                    DBAddEconomics(Dear.EconName, Dear.EconDate, Dear)
                    Autumn = AddGroup("Autumn", #10/2/2023#)
                    Spring = AddGroup("Spring", #3/4/2024#)
                    DBLoadEntireFeedlot(DB.DBFile)
                End Sub)
        Dim Env As New clsMonthly_ENV_Template("Test Env")
        For Month As Integer = 0 To 11
            Env.Edit_Value("Temp", Month, Month - 5.0F)
        Next
        Env_Templates = New List(Of clsMonthly_ENV_Template) From {Env}
        FormMain = New frmMain()
    End Sub

    ''' <summary>
    ''' A group as Create Group makes it, with a second period made as Create Period makes it.
    ''' </summary>
    Private Function AddGroup(Name As String, Arrival As Date) As clsCattleGroup
        Dim CG As New clsCattleGroup(Name, Arrival)
        CG.SetCattleGroupDefaultValues()
        CG.Economics = Cheap
        With CG.Periods(0)
            .PeriodName = "P1"
            .PeriodRecipeName = "Finisher"
            .PeriodStartDate = Arrival
            .PeriodStartNumAnimals = CG.NumAnimalsPurchased
            .PeriodInWeight = CG.PurchaseInWeight
            .PeriodDays = 60
            .PeriodInputtedADG = 1.5
            .PeriodDeathLossPerc = 1
        End With
        CG.Periods.Add(New clsPeriods(CG.Periods(0), "P2") With {.PeriodInputtedADG = 1.2})
        DBAddCattleGroup(CG.GroupName, CG.GroupArrivalDate, CG)
        Return CG
    End Function

    ''' <summary>
    ''' Shows the screen as the main menu opens it, and lets it finish loading.
    ''' </summary>
    Public Sub Show(Screen As Form)
        Quietly(Sub()
                    Screen.Show()
                    Application.DoEvents()
                End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Screen As Form In Application.OpenForms.Cast(Of Form).ToList()
            Screen.Close()
        Next
        FormMain.Dispose()
        FormMain = SavedMain
        Env_Templates = SavedEnv
        For Each Saved In SavedSettings
            Settings(Saved.Key) = Saved.Value
        Next
        Settings.Save()
        DB.Dispose()
    End Sub

End Class

Friend Module Dialogs

    ''' <summary>
    ''' Runs Action while answering, in turn, each message box or input box it shows: an input box
    ''' gets the reply typed and OK; a message box gets the button named by the reply. Returns the
    ''' text each box showed.
    ''' </summary>
    Public Function Answering(Action As Action, ParamArray Replies() As String) As List(Of String)
        Dim Shown As New List(Of String)
        Dim Answerer As New Timer With {.Interval = 100}
        AddHandler Answerer.Tick,
            Sub()
                For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                    Dim Reply As String = If(Shown.Count < Replies.Length, Replies(Shown.Count), "Cancel")
                    ' A message box paints its text, kept in a field of its own.
                    Dim Text = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Shown.Add(Box.Text & vbLf & If(Text?.GetValue(Box), String.Join(vbLf, Box.Controls.OfType(Of Label).Select(Function(l) l.Text))))
                    Dim Input As TextBox = Box.Controls.OfType(Of TextBox).FirstOrDefault()
                    If Input IsNot Nothing Then Input.Text = Reply : Reply = "OK"
                    Dim Buttons = Box.Controls.OfType(Of Button)()
                    Call If(Buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = Reply), Buttons.First()).PerformClick()
                Next
            End Sub
        Answerer.Start()
        Try
            Action()
        Finally
            Answerer.Dispose()
        End Try
        Return Shown
    End Function

    ''' <summary>
    ''' Runs Action; a message box it shows (an error report) fails the test instead of waiting.
    ''' </summary>
    Public Sub Quietly(Action As Action)
        Assert.Equal("", String.Join(vbLf, Answering(Action)))
    End Sub

End Module
