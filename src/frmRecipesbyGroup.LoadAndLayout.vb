Imports FarPoint.Win.Spread

Partial Public Class frmRecipesbyGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row order of the period band and of the conditions band. SetupPeriodRows writes labels and
    ''' values in the same order, and PeriodDataChanged reads these tags.
    ''' </summary>
    Private ReadOnly PeriodTags() As String = {"PeriodName", "PeriodStartDate", "PeriodStartNumAnimals", "PeriodInWeight", "PeriodDays", "PeriodDeathLossPerc", "PeriodInputtedADG", "PeriodProjectedADG", "PeriodInputtedDMI", "PeriodProjectedDMI", "PeriodBCS9", "PeriodManualDMIAdj", "PeriodManualEnvAdj", "PeriodClosed"}
    Private ReadOnly PeriodEnvTags() As String = {"PeriodTemperature", "PeriodWindSpeed", "PeriodMudDepth", "PeriodCoatCondition", "PeriodHairDepth"}

    Private Sub frmRecipesbyGroup_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadForm()
    End Sub

    ''' <summary>
    ''' Also run by frmRecipesbyGroup_Enter for a ReLoad request. The combos are filled before
    ''' LoadCattleGroup, because PopulateCattleGroupCombo settles the current group in My.Settings.
    ''' </summary>
    Private Sub LoadForm()
        Dim StatusBackColor As Color = FormMain.TSSLabelMain.BackColor
        FormMain.TSSLabelMain.Text = RM.GetString("Loading Simulation Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki
        Me.Cursor = Cursors.WaitCursor
        Me.Font = My.Settings.ProgramFont
        SetupFormSizeLocState()
        SetupFormText()
        TSBPastePeriod.Enabled = False
        CattleGroups = FillCattleGroups(0, "", DefaultDate, True, DBSortOrder.DateDescending)
        InitializeCellTypes()
        InitializeComboBoxValues()
        LoadCattleGroup()
        If My.Settings.ProgramMode = "Projection" Then RunProjections()
        ReDrawForm()
        UnHighlightSelectors()
        Me.Cursor = Cursors.Default
        FormMain.TSSLabelMain.BackColor = StatusBackColor
        FormMain.TSSLabelMain.Text = ""
    End Sub

    Private Sub SetupFormText()
        Me.Text = RM.GetString("Simulations")
        lblCattleGroupCombo.Text = RM.GetString("Cattle Group Selector")
        lblEconomicsCombo.Text = RM.GetString("Economic Template")
        lblEnvironmentCombo.Text = RM.GetString("Environmental Template")
        btnRunProjections.Text = RM.GetString("Rerun Projections")
        CheckBoxCascadeUpdatePeriods.Text = RM.GetString("Cascade Update Periods?")
        TSBCreatePeriod.Text = RM.GetString("Create Period")
        TSSBRenamePeriod.Text = RM.GetString("Rename Period")
        TSSBCopyPeriod.Text = RM.GetString("Copy Period")
        TSSBCutPeriod.Text = RM.GetString("Cut Period")
        TSBPastePeriod.Text = RM.GetString("Paste Period")
        TSSBDeletePeriod.Text = RM.GetString("Delete Period")
        TSBDaySteps.Text = RM.GetString("Day Steps")
        TSSBPrint.Text = RM.GetString("Print Sheet")
    End Sub

    ''' <summary>
    ''' Reads the current group (My.Settings) afresh from the database, by ID or else by name and
    ''' arrival date, puts it in its place in CattleGroups and runs the summary calculations.
    ''' Projections are left to the callers. The Cattle Groups screen then holds a group no longer
    ''' in CattleGroups, so it is asked to reload.
    ''' </summary>
    Private Sub LoadCattleGroup()
        Dim Found As List(Of clsCattleGroup) = FillCattleGroups(My.Settings.CurrentCattleGroupID, "", DefaultDate)
        If Found.Count = 0 Then Found = FillCattleGroups(0, My.Settings.CurrentCattleGroupName, My.Settings.CurrentCattleGroupArrivalDate)
        If Found.Count = 0 Then Exit Sub
        CurrentCG = Found.First
        Dim Index As Integer = CattleGroups.FindIndex(Function(x) x.GroupID = CurrentCG.GroupID)
        If Index >= 0 Then CattleGroups(Index) = CurrentCG
        If Not IsNothing(FormCattleGroups) Then If RefreshWhat.ReLoad > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = RefreshWhat.ReLoad
        CurrentCG.ProgramMode = My.Settings.ProgramMode
        CurrentCG.PerformSummaryCalcs()
    End Sub

    ''' <summary>
    ''' Sizes the sheet for CurrentCG and lays out the bands below the group totals: the period
    ''' rows, then the recipe name with one row per group feed while recipes are expanded, then the
    ''' conditions rows, each band two rows after the last. Only the group name, arrival date, head
    ''' and in weight of the totals band take input.
    ''' </summary>
    Private Sub SetupFpSpread()
        Dim FeedRows As Integer = If(RecipesExpanded, CurrentCG.GroupProFeedIDs.Count, 0)
        PeriodRowsExpandedEnd = PeriodRowsStart + PeriodTags.Length - 1
        RecipeRowsStart = PeriodRowsExpandedEnd + 2
        RecipeRowsShrunkEnd = RecipeRowsStart
        RecipeRowsExpandedEnd = RecipeRowsStart + FeedRows
        PeriodEnvRowsStart = RecipeRowsExpandedEnd + 2
        PeriodEnvRowsShrunkEnd = PeriodEnvRowsStart
        PeriodEnvRowsExpandedEnd = PeriodEnvRowsStart + PeriodEnvTags.Length
        fpsSimulation.Font = My.Settings.ProgramFont
        With fpsvSimulation
            .Protect = True
            .LockForeColor = My.Settings.LockedCellForegroundColor
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor
            .ColumnHeaderVisible = False
            .RowHeaderAutoText = HeaderAutoText.Blank
            .RowHeader.ColumnCount = 2
            .RowHeader.Columns(0).Width = RowHeaderCol0Width
            .RowHeader.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .RowHeader.Columns(1).Width = RowHeaderCol1Width
            .RowCount = PeriodEnvRowsExpandedEnd + 1
            .ColumnCount = Math.Max(MinColCount, MaxColCountWithoutPeriods + CurrentCG.Periods.Count)
            .Cells(GroupTotalsRowsStart, 0, GroupTotalsRowsExpandedEnd, .ColumnCount - 1).Locked = True
            .Cells(GroupTotalsRowsStart + 1, 1, GroupTotalsRowsStart + 4, 1).Locked = False
            .Cells(GroupTotalsRowsStart, ExpandButtonsCol).Locked = False
        End With
        btnExpandGroupCT.Text = If(GroupTotalsExpanded, "-", "+")
    End Sub

    ''' <summary>
    ''' Clears the values below the group totals over every period column the sheet has now, so it
    ''' also serves before another group, with fewer periods, is loaded.
    ''' </summary>
    Private Sub ErasePeriodColumns()
        With fpsvSimulation
            .Cells(PeriodRowsStart, PeriodColsStart, .RowCount - 1, .ColumnCount - 1).Value = ""
        End With
    End Sub

    ''' <summary>
    ''' Writes the row tags, cell types and headers of the bands laid out by SetupFpSpread, then
    ''' one column per period from PeriodColsStart. Recipe feed rows are tagged with the feed's ID
    ''' and show its share by DM or as fed, as My.Settings.RecipeDefinedBy says. Closed periods are
    ''' locked.
    ''' </summary>
    Private Sub SetupPeriodRows()
        Dim ByDM As Boolean = My.Settings.RecipeDefinedBy = "perDM"
        Dim FeedRows As Integer = RecipeRowsExpandedEnd - RecipeRowsStart
        Dim Wt As String = "(" & kgORlbs() & ")"
        Dim WtDay As String = "(" & kgORlbs() & "/" & RM.GetString("day") & ")"
        Dim Labels() As String = {"Period Name", "Start Date", "Start Head", "In Weight", "Days", "Death Loss", "Inputted ADG", "Projected ADG", "Inputted DMI", "Projected DMI", "BCS (1-9)", "Manual DMI Adjustment", "Manual Env Adjustment", "Period Closed?"}
        Dim Units() As String = {"", "", "(" & RM.GetString("hd") & ")", Wt, "(" & RM.GetString("days") & ")", "(%)", WtDay, WtDay, WtDay, WtDay, "", "(%)", "(%)", ""}
        Dim CTs() As Object = {GeneralTextCT, GeneralCellAsDateCT, PeriodStartNumAnimalsCT, PeriodInWeightCT, PeriodDaysCT, PeriodDeathLossPercCT, PeriodInputtedADGCT, PeriodInputtedADGCT, PeriodInputtedDMICT, PeriodInputtedDMICT, PeriodBCS9CT, PeriodManualDMIAdjCT, PeriodManualEnvAdjCT, GeneralCheckBoxCT}
        Dim EnvLabels() As String = {"Temperature", "Wind Speed", "Mud Depth", "Coat Condition", "Hair Depth"}
        Dim EnvUnits() As String = {"(" & CORF() & ")", "(" & kphORmph() & ")", "(" & cmORin() & ")", "", "(" & cmORin() & ")"}
        Dim EnvCTs() As Object = {PeriodTemperatureCT, PeriodWindSpeedCT, PeriodMudDepthCT, comboCoatCondCT, PeriodHairDepthCT}
        With fpsvSimulation
            ' The bands move with the number of feed rows, so what an earlier layout left is reset.
            .Rows(PeriodRowsStart, .RowCount - 1).Tag = Nothing
            .Rows(PeriodRowsStart, .RowCount - 1).CellType = GeneralTextCT
            .Cells(PeriodRowsStart, 0, .RowCount - 1, .ColumnCount - 1).Locked = True
            .Cells(PeriodRowsStart, 0, .RowCount - 1, .ColumnCount - 1).CellType = Nothing
            .Cells(PeriodRowsStart, ExpandButtonsCol, .RowCount - 1, ExpandButtonsCol).CellType = GeneralTextCT
            .RowHeader.Cells(PeriodRowsStart, 0, .RowCount - 1, 1).Value = ""
            .RowHeader.Cells(PeriodRowsStart, 0, .RowCount - 1, 0).Font = My.Settings.ProgramFont
            For k As Integer = 0 To PeriodTags.Length - 1
                .Rows(PeriodRowsStart + k).Tag = PeriodTags(k)
                .Rows(PeriodRowsStart + k).CellType = CTs(k)
                .RowHeader.Cells(PeriodRowsStart + k, 0).Value = RowHeaderIndentStr & RM.GetString(Labels(k))
                .RowHeader.Cells(PeriodRowsStart + k, 1).Value = Units(k)
            Next
            ManualDMIAdjRow = PeriodRowsStart + Array.IndexOf(PeriodTags, "PeriodManualDMIAdj")
            .Rows(RecipeRowsStart).Tag = "PeriodRecipeName"
            .Rows(RecipeRowsStart).CellType = comboRecipesCT
            .RowHeader.Cells(RecipeRowsStart, 0).Value = RM.GetString("Recipe")
            For j As Integer = 0 To FeedRows - 1
                .Rows(RecipeRowsStart + 1 + j).Tag = GrpProFeedIDs(j)
                .Rows(RecipeRowsStart + 1 + j).CellType = RecipePerDMCT
                .RowHeader.Cells(RecipeRowsStart + 1 + j, 0).Value = RowHeaderIndentStr & GrpProFeedIDs(j)
                .RowHeader.Cells(RecipeRowsStart + 1 + j, 1).Value = If(ByDM, RM.GetString("(% DM)"), RM.GetString("(% As Fed)"))
            Next
            .RowHeader.Cells(PeriodEnvRowsStart, 0).Value = RM.GetString("Period Conditions")
            For k As Integer = 0 To PeriodEnvTags.Length - 1
                .Rows(PeriodEnvRowsStart + 1 + k).Tag = PeriodEnvTags(k)
                .Rows(PeriodEnvRowsStart + 1 + k).CellType = EnvCTs(k)
                .RowHeader.Cells(PeriodEnvRowsStart + 1 + k, 0).Value = RowHeaderIndentStr & RM.GetString(EnvLabels(k))
                .RowHeader.Cells(PeriodEnvRowsStart + 1 + k, 1).Value = EnvUnits(k)
            Next
            Dim BtnRows() As Integer = {PeriodRowsStart, RecipeRowsStart, PeriodEnvRowsStart}
            Dim Btns() As Object = {btnExpandPeriodsCT, btnExpandRecipesCT, btnExpandPeriodEnvsCT}
            Dim Expanded() As Boolean = {PeriodsExpanded, RecipesExpanded, PeriodEnvExpanded}
            For k As Integer = 0 To 2
                Btns(k).Text = If(Expanded(k), "-", "+")
                .Cells(BtnRows(k), ExpandButtonsCol).CellType = Btns(k)
                .Cells(BtnRows(k), ExpandButtonsCol).Locked = False
                .RowHeader.Cells(BtnRows(k), 0).Font = My.Settings.ProgramFontEmphatic
            Next

            For i As Integer = 0 To CurrentCG.Periods.Count - 1
                Dim p As clsPeriods = CurrentCG.Periods(i)
                Dim Col As Integer = PeriodColsStart + i
                Dim Values() As Object = {p.PeriodName, p.PeriodStartDate, p.PeriodStartNumAnimals, ConvertValue("PeriodInWeight", 1, p.PeriodInWeight), p.PeriodDays, p.PeriodDeathLossPerc,
                    ConvertValue("PeriodInputtedADG", 1, p.PeriodInputtedADG), DisplayWeight(p.PeriodProjectedADG), ConvertValue("PeriodInputtedDMI", 1, p.PeriodInputtedDMI), DisplayWeight(p.PeriodProjectedDMI),
                    p.PeriodBCS9, p.PeriodManualDMIAdj, p.PeriodManualEnvAdj, p.PeriodClosed}
                For k As Integer = 0 To Values.Length - 1
                    .Cells(PeriodRowsStart + k, Col).Value = Values(k)
                Next
                .Cells(RecipeRowsStart, Col).Value = p.PeriodRecipeName
                For j As Integer = 0 To FeedRows - 1
                    .Cells(RecipeRowsStart + 1 + j, Col).Value = If(ByDM, GrpFeeds(i).perDM(j), GrpFeeds(i).perAsFed(j))
                Next
                Dim EnvValues() As Object = {ConvertValue("PeriodTemperature", 1, p.PeriodTemperature), ConvertValue("PeriodWindSpeed", 1, p.PeriodWindSpeed),
                    ConvertValue("PeriodMudDepth", 1, p.PeriodMudDepth), GetTranslatedItem(comboCoatCondCT, p.PeriodCoatCondition), ConvertValue("PeriodHairDepth", 1, p.PeriodHairDepth)}
                For k As Integer = 0 To EnvValues.Length - 1
                    .Cells(PeriodEnvRowsStart + 1 + k, Col).Value = EnvValues(k)
                Next
                If p.PeriodClosed Then
                    LockPeriod(Col)
                    LockPeriodEnv(Col)
                Else
                    UnLockPeriod(Col)
                    UnLockPeriodEnv(Col)
                End If
            Next
            PeriodColsEnd = PeriodColsStart + CurrentCG.Periods.Count - 1
            .Cells(PeriodRowsStart, PeriodColsEnd + 1, .RowCount - 1, .ColumnCount - 1).CellType = GeneralTextCT

            ' Collapsed bands stay collapsed after a redraw; the mode rows follow the program mode.
            .Rows(PeriodRowsStart, .RowCount - 1).Visible = True
            If Not PeriodsExpanded Then .Rows(PeriodRowsShrunkEnd + 1, PeriodRowsExpandedEnd).Visible = False
            If Not PeriodEnvExpanded Then .Rows(PeriodEnvRowsShrunkEnd + 1, PeriodEnvRowsExpandedEnd).Visible = False
        End With
        HandleProgramModeRowVisibility()
        SetRowHeights(fpsvSimulation, 0, fpsvSimulation.RowCount - 1, My.Settings.RowHeightMultiplier)
    End Sub

    ''' <summary>
    ''' Closing a period locks its period and recipe cells, all but the Closed check box so that it
    ''' can be reopened; the Env variants do the same for its conditions rows.
    ''' </summary>
    Private Sub LockPeriod(Col As Integer)
        SetPeriodLocks(Col, PeriodRowsStart, RecipeRowsExpandedEnd, True)
    End Sub

    Private Sub LockPeriodEnv(Col As Integer)
        SetPeriodLocks(Col, PeriodEnvRowsStart + 1, PeriodEnvRowsExpandedEnd, True)
    End Sub

    Private Sub UnLockPeriod(Col As Integer)
        SetPeriodLocks(Col, PeriodRowsStart, RecipeRowsExpandedEnd, False)
    End Sub

    Private Sub UnLockPeriodEnv(Col As Integer)
        SetPeriodLocks(Col, PeriodEnvRowsStart + 1, PeriodEnvRowsExpandedEnd, False)
    End Sub

    ''' <summary>
    ''' Unlocking opens only the input rows: untagged rows, the period name (renamed from the tool
    ''' strip), the projected results and feeds the period's recipe does not hold stay locked.
    ''' </summary>
    Private Sub SetPeriodLocks(Col As Integer, FirstRow As Integer, LastRow As Integer, Lock As Boolean)
        Dim Recipe As clsRecipe = CurrentCG.Periods(Col - PeriodColsStart).PeriodRecipe
        For r As Integer = FirstRow To LastRow
            Dim Tag As String = CStr(fpsvSimulation.Rows(r).Tag)
            Dim FeedRow As Boolean = r > RecipeRowsStart AndAlso r <= RecipeRowsExpandedEnd
            fpsvSimulation.Cells(r, Col).Locked = Tag <> "PeriodClosed" AndAlso (Lock OrElse String.IsNullOrEmpty(Tag) OrElse Tag = "PeriodName" OrElse
                Tag = "PeriodProjectedADG" OrElse Tag = "PeriodProjectedDMI" OrElse (FeedRow AndAlso (IsNothing(Recipe) OrElse Not Recipe.ContainsFeed(Tag))))
        Next
    End Sub

    Private Sub fpsSimulation_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fpsSimulation.ButtonClicked
        If e.Column <> ExpandButtonsCol Then Exit Sub
        Select Case e.Row
            Case GroupTotalsRowsStart : ExpandGroup_ButtonClicked()
            Case PeriodRowsStart : ExpandPeriods_ButtonClicked()
            Case RecipeRowsStart : ExpandRecipes_ButtonClicked()
            Case PeriodEnvRowsStart : ExpandPeriodEnv_ButtonClicked()
        End Select
    End Sub

    ''' <summary>
    ''' Each Expand routine toggles its band: the rows after its shrunk end are shown or hidden and
    ''' its button reads "-" or "+".
    ''' </summary>
    Private Sub ToggleBand(ByRef Expanded As Boolean, FirstRow As Integer, LastRow As Integer, Button As Object)
        Expanded = Not Expanded
        fpsvSimulation.Rows(FirstRow, LastRow).Visible = Expanded
        Button.Text = If(Expanded, "-", "+")
    End Sub

    Private Sub ExpandGroup_ButtonClicked()
        ToggleBand(GroupTotalsExpanded, GroupTotalsRowsShrunkEnd + 1, GroupTotalsRowsExpandedEnd, btnExpandGroupCT)
    End Sub

    Private Sub ExpandPeriods_ButtonClicked()
        ToggleBand(PeriodsExpanded, PeriodRowsShrunkEnd + 1, PeriodRowsExpandedEnd, btnExpandPeriodsCT)
        If PeriodsExpanded Then HandleProgramModeRowVisibility()
    End Sub

    ''' <summary>
    ''' The feed rows exist only while recipes are expanded, so the sheet is redrawn.
    ''' </summary>
    Private Sub ExpandRecipes_ButtonClicked()
        RecipesExpanded = Not RecipesExpanded
        ReDrawForm()
    End Sub

    Private Sub ExpandPeriodEnv_ButtonClicked()
        ToggleBand(PeriodEnvExpanded, PeriodEnvRowsShrunkEnd + 1, PeriodEnvRowsExpandedEnd, btnExpandPeriodEnvsCT)
    End Sub

End Class
