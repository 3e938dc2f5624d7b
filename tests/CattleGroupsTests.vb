Imports FarPoint.Win.Spread

''' <summary>
''' The period chaining of the group calculation, the head-count cascades, and the Cattle Groups
''' screen writing a sheet edit back to the group and the feedlot file.
''' </summary>
Public Class CattleGroupsTests

    Public Sub New()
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
    Public Sub HeadCountCascadesIntoTheLaterPeriods()
        Dim CG As clsCattleGroup = TwoPeriodGroup()

        CG.CascadeUpdatePeriodStartNumAnimals("P1", 200)
        Assert.Equal(200L, CG.Periods(0).PeriodStartNumAnimals)
        Assert.Equal(196L, CG.Periods(1).PeriodStartNumAnimals)

        CG.CascadeUpdatePeriodDeathLossPerc("P1", 5)
        Assert.Equal(190L, CG.Periods(1).PeriodStartNumAnimals)
    End Sub

    <Fact>
    Public Sub SheetEditIsWrittenBackToTheGroupAndTheFeedlotFile()
        Dim DbFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".jalnenex_gc")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Empty Feedlot.jalnenex_gc"), DbFile)
        SQLConn.Close()
        OpenSQLConnectionWithPW(DbFile, "")
        Try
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
        Finally
            SQLConn.Close()
            SQLConnStr = ""
            File.Delete(DbFile)
        End Try
    End Sub

End Class
