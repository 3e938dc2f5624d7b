Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The program mode the mode-dependent rows were last shown for. PopulatePeriodRows runs
    ''' HandleProgramModeRowVisibility again once the mode has been switched.
    ''' </summary>
    Dim RowsProgramMode As String = ""

#Region "Load, Shown, Closing"
    Private Sub frmCattleGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' At Load time FormShown is still False, so LoadForm makes the group saved in the settings
        ' current rather than the one on screen.
        LoadForm()
    End Sub

    Private Sub frmCattleGroups_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The selector handlers and Resize do nothing until this is set.
        FormShown = True
    End Sub

    Private Sub frmCattleGroups_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Once set, the group, economics and environment selector handlers exit at once, so
        ' closing the form cannot apply a selection or redraw.
        FormIsClosing = True
    End Sub

    ''' <summary>
    ''' Loads the groups, picks the current one, calculates them and builds every sheet. On a
    ''' reload (RefreshWht 3) the group on screen stays current; on the first load the saved one.
    ''' </summary>
    Private Sub LoadForm()
        ' The status label's colour is saved here and put back at the end, after the khaki loading
        ' colour has been shown while the form builds.
        Dim StatusBackColor As Color = FormMain.TSSLabelMain.BackColor
        FormMain.TSSLabelMain.Text = RM.GetString("Loading Cattle Groups Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki
        Me.Cursor = Cursors.WaitCursor
        Me.Font = My.Settings.ProgramFont
        SetupFormSizeLocState()
        SetupFormText()
        ' The recipe names become the items of comboRecipesCT, which SetupPeriodRows uses as the
        ' cell type of the Period Recipe row. They must be filled before the sheet is laid out.
        comboRecipesCT.Items = DBGetRecipeListStr("RecipeName")

        ' Snapshot of the group on screen before CattleGroups is rebuilt below, so the Previous
        ' fields describe what was shown before this load.
        PreviousCG = CurrentCG
        PreviousCGName = CurrentCG.GroupName
        PreviousPeriodsCount = CurrentCG.Periods.Count
        PreviousCGCol = CurrentCGCol
        ' The list order sets the group columns: a group's column is its index plus CGColsStart.
        CattleGroups = FillCattleGroups(0, "", DefaultDate, True, DBSortOrder.DateDescending)
        ' The groups are new objects after the reload, so the group is matched by GroupID, not by
        ' reference. On a reload (FormShown True) the ID of the group on screen is used, and on
        ' the first load the saved ID. If no group matches, GroupIndex is -1 and CurrentCG is left
        ' as it was, so the combo is populated with that group's ID.
        Dim GroupIndex As Integer = CattleGroups.FindIndex(Function(x) x.GroupID = If(FormShown, CurrentCG.GroupID, My.Settings.CurrentCattleGroupID))
        If GroupIndex >= 0 Then CurrentCG = CattleGroups(GroupIndex)
        ' PopulateCattleGroupCombo adds an empty group to an empty list and sets CurCattleGroup to
        ' the group it selected.
        InitializeComboBoxValues()
        ' The combo population decides the current group. CurCattleGroup is the group it actually
        ' selected, which can differ from the one looked up above.
        CurrentCG = CurCattleGroup
        CurrentCGName = CurrentCG.GroupName
        CurrentPeriodsCount = CurrentCG.Periods.Count
        ' Example: a current group at list index 2 with CGColsStart 3 gives column 5. With 4
        ' groups, CGColsEnd is 3 - 1 + 4 = 6.
        CurrentCGCol = CattleGroups.IndexOf(CurrentCG) + CGColsStart
        CGColsEnd = CattleGroups.Count - 1 + CGColsStart
        TSBPasteGroup.Enabled = False
        TSBPastePeriod.Enabled = False

        ' Projections or accounting are run according to the saved program mode. After that,
        ' summary totals are calculated only for the current group, with its mode set first to
        ' match.
        If My.Settings.ProgramMode = "Projection" Then RunProjections() Else RunAccounting()
        ' ProgramMode is set on the group before every PerformSummaryCalcs in this form, so the
        ' summary follows the mode in the settings.
        CurrentCG.ProgramMode = My.Settings.ProgramMode
        CurrentCG.PerformSummaryCalcs()

        fpsCattleGroups.ActiveSheetIndex = 0
        DrawForm()
        InitializeExpandOrContractRows()
        ' This is recorded only after DrawForm. While it is still empty on the first load,
        ' PopulatePeriodRows leaves the mode-dependent row visibility to the layout above. Later,
        ' a mode change found there triggers HandleProgramModeRowVisibility.
        RowsProgramMode = My.Settings.ProgramMode
        ReDrawReportTabs()
        ' The row height multiplier applies to every row of the Cattle Groups sheet, from 0 to
        ' RowCount - 1.
        SetRowHeights(fpsvCattleGroups, 0, fpsvCattleGroups.RowCount - 1, My.Settings.RowHeightMultiplier)
        UnHighlightSelectors()
        Me.Cursor = Cursors.Default
        FormMain.TSSLabelMain.BackColor = StatusBackColor
        FormMain.TSSLabelMain.Text = ""
    End Sub

    ''' <summary>
    ''' The designer texts are the English keys of RM.
    ''' </summary>
    Private Sub SetupFormText()
        Me.Text = RM.GetString("Cattle Groups")
        For Each C As Control In New Control() {lblCattleGroupCombo, lblEconomicsCombo, lblEnvironmentCombo, btnRunProjections, CheckBoxCascadeUpdatePeriods}
            C.Text = RM.GetString(C.Text)
        Next
        ' The items of both tool strips are chained into one sequence, so a single loop translates
        ' the group and period buttons alike.
        For Each Item As ToolStripItem In TSGroups.Items.Cast(Of ToolStripItem).Concat(TSPeriods.Items.Cast(Of ToolStripItem))
            Item.Text = RM.GetString(Item.Text)
        Next
    End Sub
#End Region

#Region "Selectors"
    Private Sub InitializeComboBoxValues()
        SetupEnvCombo()
        PopulateEconomicsCombo(comboEconomics, My.Settings.CurrentEconomicsID)
        PopulateCattleGroupCombo(comboCattleGroup, CurrentCG.GroupID)
    End Sub

    Private Sub SetupEnvCombo()
        ' While this flag is set, cboEnvironment_SelectedIndexChanged exits. Clearing and
        ' refilling the list therefore cannot apply a template to the group.
        SelectorCombosBeingUpdated = True
        cboEnvironment.Items.Clear()
        If Not IsNothing(Env_Templates) Then
            For Each Template As clsMonthly_ENV_Template In Env_Templates
                cboEnvironment.Items.Add(Template.Name)
            Next
            ' The count is updated only when the template list exists. With no list the combo
            ' stays empty and EnvTemplatesCount keeps its earlier value.
            EnvTemplatesCount = Env_Templates.Count
        End If
        ' The combo lists Env_Templates in order, so its index is the template index.
        cboEnvironment.SelectedItem = My.Settings.CurrentEnvironmentName
        ' If the saved name is not in the list, SelectedIndex is -1 and the first template is
        ' chosen. An empty combo stays at -1.
        If cboEnvironment.SelectedIndex < 0 And cboEnvironment.Items.Count > 0 Then cboEnvironment.SelectedIndex = 0
        SelectorCombosBeingUpdated = False
    End Sub

    Private Sub PopulateEconomicsCombo(ByRef EconCombo As ComboBox, Optional ByVal SelectedValue As Long = -1)
        ' With no economic templates, the combo and CurEconomics are left untouched.
        If IsNothing(Economics) OrElse Economics.Count = 0 Then Exit Sub
        ' An ID that is not in the list gives FindIndex -1, which Math.Max raises to 0, so the
        ' first template is selected. Example: a saved ID that has been deleted falls back to
        ' Economics(0).
        Dim EconIndex As Integer = Math.Max(0, Economics.FindIndex(Function(x) x.EconID = SelectedValue))
        SelectorCombosBeingUpdated = True
        ' Clearing DataSource before assigning the list again makes the combo rebind, so it shows
        ' the list's current items even when it is the same list object.
        EconCombo.DataSource = Nothing
        EconCombo.DataSource = Economics
        EconCombo.ValueMember = "EconID"
        EconCombo.DisplayMember = "NameAndDate"
        ' Setting SelectedValue raises SelectedIndexChanged, which the flag set above turns into a
        ' no-op.
        EconCombo.SelectedValue = Economics(EconIndex).EconID
        SelectorCombosBeingUpdated = False
        EconTemplatesCount = Economics.Count
        CurEconomics = Economics(EconIndex)
    End Sub

    Private Sub comboCattleGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCattleGroup.SelectedIndexChanged
        ' The handler acts only on user choices in a shown, steady form. Loads, closing and
        ' programmatic combo updates are all filtered out by the flags.
        If Not FormShown OrElse FormIsClosing OrElse FormIsReLoading OrElse SelectorCombosBeingUpdated OrElse CattleGroupComboBeingRequeried Then Exit Sub
        ChangeCurrentCattleGroup()
    End Sub

    ''' <summary>
    ''' Called by the Simulation screen right after it shows this form, before Shown has set
    ''' FormShown, so the group is switched here and not by the combo handler. The group is given
    ''' by GroupID, since the Simulation's list order can differ from this form's.
    ''' </summary>
    Public Sub SetCurrentCattleGroup(ByVal GroupID As Long)
        ' The flag stops the combo handler from running while SelectedValue is set.
        ' ChangeCurrentCattleGroup is then called once, directly.
        SelectorCombosBeingUpdated = True
        comboCattleGroup.SelectedValue = GroupID
        SelectorCombosBeingUpdated = False
        ChangeCurrentCattleGroup()
    End Sub

    ''' <summary>
    ''' Makes the group selected in the combo current, records it in the settings and redraws.
    ''' </summary>
    Private Sub ChangeCurrentCattleGroup()
        ' The combo's value is a GroupID, so the group is found by ID in CattleGroups, not by the
        ' combo's index.
        Dim GroupIndex As Integer = CattleGroups.FindIndex(Function(x) x.GroupID = CLng(comboCattleGroup.SelectedValue))
        ' An unknown ID, or picking the group already current, changes nothing and skips the
        ' redraw.
        If GroupIndex < 0 OrElse CattleGroups(GroupIndex) Is CurrentCG Then Exit Sub
        PreviousCG = CurrentCG
        PreviousCGName = CurrentCG.GroupName
        PreviousPeriodsCount = CurrentCG.Periods.Count
        PreviousCGCol = CurrentCGCol
        CurrentCG = CattleGroups(GroupIndex)
        CurrentCGName = CurrentCG.GroupName
        CurrentPeriodsCount = CurrentCG.Periods.Count
        ' The column follows the group's list index. Example: index 0 with CGColsStart 3 gives
        ' column 3.
        CurrentCGCol = GroupIndex + CGColsStart
        CurrentCG.ProgramMode = My.Settings.ProgramMode
        CurrentCG.PerformSummaryCalcs()
        RequeryCattleGroupCombo(CurrentCG.GroupID)
        ReDrawForm()
    End Sub

    ''' <summary>
    ''' Applies the chosen economic template to the current group, once the user agrees.
    ''' </summary>
    Private Sub comboEconomics_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboEconomics.SelectedIndexChanged
        ' A null SelectedItem is excluded because its EconName is read below.
        If Not FormShown OrElse FormIsClosing OrElse FormIsReLoading OrElse SelectorCombosBeingUpdated OrElse IsNothing(comboEconomics.SelectedItem) Then Exit Sub
        ' The settings are saved before the prompt, so the chosen template stays the default
        ' selection even when the user refuses to apply it to the group.
        My.Settings.CurrentEconomicsSelectedIndex = comboEconomics.SelectedIndex
        My.Settings.CurrentEconomicsID = CInt(comboEconomics.SelectedValue)
        ' SelectedItem is read late-bound, so the bound item must expose EconName.
        My.Settings.CurrentEconomicsName = comboEconomics.SelectedItem.EconName
        My.Settings.Save()
        If PromptForPermanentSaveOfEconChanges(comboEconomics.Text, CurrentCG.NameAndDate) Then
            ' The group gets its own clsEconomics built from the chosen template. It is written to
            ' the database before the totals are recalculated.
            CurrentCG.Economics = New clsEconomics(comboEconomics.SelectedItem, "")
            DBUpdateCattleGroup(CurrentCG, False)
            CurrentCG.ProgramMode = My.Settings.ProgramMode
            CurrentCG.PerformSummaryCalcs()
            ' Other open forms are marked for refresh because the group's economics changed in the
            ' database.
            SetRelatedFormsRefreshStatus()
            ReDrawForm()
        Else
            ' Refused: the selector goes back to the template the group keeps.
            PopulateEconomicsCombo(comboEconomics, CurrentCG.EconID)
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen environmental template to every period of the current group, once the
    ''' user agrees, by the method set in EnvTemplateImportMthd.
    ''' </summary>
    Private Sub cboEnvironment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEnvironment.SelectedIndexChanged
        ' An index below 0 is excluded because it is used below to pick the template from
        ' Env_Templates.
        If Not FormShown OrElse FormIsClosing OrElse FormIsReLoading OrElse SelectorCombosBeingUpdated OrElse cboEnvironment.SelectedIndex < 0 Then Exit Sub
        My.Settings.CurrentEnvironmentSelectedIndex = cboEnvironment.SelectedIndex
        My.Settings.CurrentEnvironmentName = cboEnvironment.SelectedItem
        My.Settings.Save()
        ' If the user refuses, the settings keep the new selection, but the group and its periods
        ' are left unchanged.
        If Not PromptForPermanentSaveOfEnvChanges(My.Settings.CurrentEnvironmentName, CurrentCG.NameAndDate) Then Exit Sub
        CurEnv_Template = Env_Templates.Item(cboEnvironment.SelectedIndex)
        CurrentCG.EnvName = CurEnv_Template.Name
        ' The group's row is found by name and arrival date, and only its EnvName field is
        ' written.
        DBEditCattleGroups(CurrentCG.GroupName, CurrentCG.GroupArrivalDate, "EnvName", CurrentCG.EnvName)
        ' A group with no mode set is written as Accounting when its periods are saved.
        Dim CGProgramMode As String = If(String.IsNullOrEmpty(CurrentCG.ProgramMode), "Accounting", CurrentCG.ProgramMode)
        For Each P As clsPeriods In CurrentCG.Periods
            ' Method 0 hands the template the period's start date and length. Any other value
            ' hands it a single minute offset taken at the period's middle.
            If My.Settings.EnvTemplateImportMthd = 0 Then
                P.ApplyMonthlyEnvTemplate(CurEnv_Template, P.PeriodStartDate, P.PeriodDays)
            Else
                ' Minutes from the start of the period's year to the middle of the period.
                Dim MidPeriodDate As Date = DateAdd(DateInterval.Minute, P.PeriodDays * 720, P.PeriodStartDate)
                ' There are 1440 minutes in a day, so PeriodDays * 720 minutes is half the period.
                ' Example: a 30-day period starting 1 January at midnight has its midpoint 21600
                ' minutes later, on 16 January, and the offset from 1 January is 21600. A period
                ' starting 20 December with 30 days has its midpoint in the next year, so the
                ' offset runs past that year's end.
                P.ApplyMonthlyEnvTemplate(CurEnv_Template, DateDiff(DateInterval.Minute, DateSerial(P.PeriodStartDate.Year, 1, 1), MidPeriodDate))
            End If
            DBUpdatePeriod(P, CGProgramMode)
        Next
        ' Projections are rerun only in Projection mode, with cascading checked, and when the
        ' group adjusts DMI or maintenance automatically for the environment. Otherwise the new
        ' weather values leave the projections as they were.
        If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" _
            And ((CurrentCG.AdjustDMI And CurrentCG.AutoAdjustDMIEnv) Or (CurrentCG.AdjustMaintenance And CurrentCG.AutoAdjustMaint)) Then
            CalculateProjections(CurrentCG, 0)
            ' The recalculated group and its periods are written back before the summary is
            ' redone.
            DBUpdateCattleGroup(CurrentCG, True)
        End If
        CurrentCG.ProgramMode = My.Settings.ProgramMode
        CurrentCG.PerformSummaryCalcs()
        SetRelatedFormsRefreshStatus()
        ReDrawForm()
    End Sub

    Private Sub OpenEconomicsForm(sender As Object, e As EventArgs) Handles btnOpenEconomics.Click, comboEconomics.MouseDoubleClick, lblEconomicsCombo.DoubleClick
        ' The template is selected only if the Economics form could be opened. It is passed by
        ' EconID, the combo's value.
        If OpenFormOfSpecifiedType("frmEconomics", False, False) Then
            FormEconomics.SetCurrentEconomicTemplate(CLng(comboEconomics.SelectedValue))
        End If
    End Sub

    Private Sub OpenEnvironmentForm(sender As Object, e As EventArgs) Handles btnOpenEnvironment.Click, comboEnvironment.MouseDoubleClick, lblEnvironmentCombo.DoubleClick
        If OpenFormOfSpecifiedType("frmMonthlyEnv", False, False) Then
            ' The environment form is handed the template name shown in cboEnvironment.
            FormMonthlyEnv.SetUp_Templates(cboEnvironment.SelectedItem)
        End If
    End Sub

    Private Sub TSSBDeletePeriod_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBDeletePeriod.DropDownItemClicked
        ' The dropdown is hidden before any message box appears, so it does not stay open over the
        ' dialog.
        sender.DropDown.Hide()
        Dim PeriodName As String = e.ClickedItem.Text
        ' A group always keeps at least one period. With only one left, the delete is refused.
        If CurrentCG.Periods.Count <= 1 Then
            MessageBox.Show(RM.GetString("There must be at least one Period per Cattle Group, so you cannot delete the current Period.") & vbNewLine & vbNewLine &
                            RM.GetString("Instead, either modify this Period, or create a new one before deleting this one."),
                            RM.GetString("Cannot Delete Last Period"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf MessageBox.Show(RM.GetString("Are you sure you wish to delete the Period") & " '" & PeriodName & "'?",
                               RM.GetString("Confirm Period Deletion"), MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                               MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ' The period object is looked up and removed from the database before it is deleted
            ' from the group. After CurrentCG.DeletePeriod, GetPeriod would no longer find it.
            DBDeletePeriod(PeriodName, CurrentCG, CurrentCG.GetPeriod(PeriodName))
            CurrentCG.DeletePeriod(PeriodName)
            ' The remaining periods are recalculated in the current mode, then the form is redrawn
            ' without the deleted column.
            CalculateAcctOrProj(CurrentCG)
            ReDrawForm()
        End If
    End Sub
#End Region

#Region "Sheet layout"
    ''' <summary>
    ''' Lays out the Cattle Groups sheet: size, headers, row tags, cell types, locks and the
    ''' section expand buttons, and names and tags all five sheets. DrawForm runs it before every
    ''' full redraw, so it must not change which rows are shown.
    ''' </summary>
    Sub SetupFpSpread()
        fpsCattleGroups.TextTipPolicy = TextTipPolicy.FloatingFocus
        fpsCattleGroups.Font = My.Settings.ProgramFont
        With fpsvCattleGroups
            .Protect = True
            .LockForeColor = My.Settings.LockedCellForegroundColor
            ' The sheet always has MaxRowCount rows and MaxColCount columns. The sections are
            ' placed by their *RowsStart values within that grid.
            .RowCount = MaxRowCount
            .ColumnCount = MaxColCount
            .ColumnHeaderVisible = False
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor
            ' Row header column 0 holds the row label and column 1 its units, as SetupPeriodRows
            ' fills them.
            .RowHeader.ColumnCount = 2
            .RowHeader.Columns(0).Width = RowHeaderCol0Width
            .RowHeader.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .RowHeader.Columns(1).Width = RowHeaderCol1Width
        End With
        ' Tags must be set before the steps that read them. SetupPeriodRows locks rows by tag, and
        ' the loop below locks untagged rows, so SetupPeriodTags has to run before
        ' SetupPeriodRows.
        SetupCattleGroupTags()
        SetupCattleGroupRowHeaders()
        SetupEconomicsTags()
        SetupEconomicsCellTypes()
        SetupEconomicsRowHeaders()
        SetupPeriodTags()
        SetupPeriodRows()
        SetupGroupTotalsRowHeaders()
        SetupDesiredWeightTags()
        SetupDesiredWeightRowHeaders()
        SetupDesiredWeightCellTypes()
        With fpsvCattleGroups
            ' Untagged rows above the periods are headings and spacers.
            For Row As Integer = 0 To PeriodRowsStart - 1
                ' A row counts as a heading here only by having no tag. A row that gets a tag
                ' becomes editable unless its setup locks it.
                If String.IsNullOrEmpty(CStr(.Rows(Row).Tag)) Then .Rows(Row).Locked = True
            Next
            ' The expand button column holds only the section buttons, and only they are live.
            .Cells(0, ExpandButtonsCol, MaxRowCount - 1, ExpandButtonsCol).CellType = GeneralTextCT
            .Cells(0, ExpandButtonsCol, MaxRowCount - 1, ExpandButtonsCol).Locked = True
            Dim Buttons() As Object = {btnExpandGroupsCT, btnExpandEconomicsCT, btnExpandProjectionSwitchesCT, btnExpandPeriodsCT, btnExpandPeriodEnvsCT, btnExpandGroupTotalsCT, btnExpandDesiredWeightCT}
            ' Each button sits on the first row of the section it toggles. The two arrays must
            ' keep the same order and length.
            Dim ButtonRows() As Integer = {CattleGroupRowsStart, EconomicsRowsStart, ProjectionSwitchesRowsStart, PeriodRowsStart, PeriodEnvRowsStart, GroupTotalsRowsStart, DesiredWeightRowsStart}
            For i As Integer = 0 To Buttons.Length - 1
                ' Buttons is an Object array, so ButtonColor2 and the cell type are set late-bound
                ' on each button cell type.
                Buttons(i).ButtonColor2 = SystemColors.ButtonFace
                .Cells(ButtonRows(i), ExpandButtonsCol).CellType = Buttons(i)
                .Cells(ButtonRows(i), ExpandButtonsCol).Locked = False
            Next
        End With
        ' The five sheet views and their names pair up by index.
        Dim Sheets() As SheetView = {fpsvCattleGroups, fpsvFeedUse, fpsvProfitSummary, fpsvProfitProjection, fpsvPeriodCosts}
        Dim Names() As String = {"Cattle Groups", "Feed Use", "Profit Summary", "Profit Projections", "Period Costs"}
        For i As Integer = 0 To Sheets.Length - 1
            Sheets(i).SheetName = RM.GetString(Names(i))
            ' The tag is the English name without spaces, e.g. "Profit Summary" becomes
            ' "ProfitSummary". It stays the same whatever language SheetName is translated into.
            Sheets(i).Tag = Names(i).Replace(" ", "")
        Next
    End Sub

    ''' <summary>
    ''' Row tags of the group and projection switch rows, in the row order of
    ''' SetupCattleGroupRowHeaders and PopulateCattleGroupRows.
    ''' </summary>
    Private Sub SetupCattleGroupTags()
        ' The 16 tags fill consecutive rows from CattleGroupRowsStart, so their order must match
        ' the row headers and the values written for them.
        Dim Tags() As String = {"GroupName", "GroupArrivalDate", "NumAnimalsPurchased", "PurchaseInWeight", "PurchaseInAgeDays",
            "PurchaseInBCS9", "PurchaseInShrink", "NumImplants", "Sex", "FrameSize", "BreedType", "BetaAgonistUsed",
            "SaleOutWeight", "SaleOutBCS9", "SaleOutShrink", "SalePercentChoice"}
        Dim SwitchTags() As String = {"AdjustDMI", "JALNENEXIntakeBiasAdjust", "AutoAdjustDMIEnv", "AutoAdjustMaint"}
        For i As Integer = 0 To Tags.Length - 1
            fpsvCattleGroups.Rows(CattleGroupRowsStart + i).Tag = Tags(i)
        Next
        For i As Integer = 0 To SwitchTags.Length - 1
            ' The switch tags start one row below ProjectionSwitchesRowsStart, because that first
            ' row carries the section's expand button.
            fpsvCattleGroups.Rows(ProjectionSwitchesRowsStart + 1 + i).Tag = SwitchTags(i)
        Next
        ' SaleOutWeight is index 12 of Tags, so DesiredWeightRowA is CattleGroupRowsStart + 12.
        DesiredWeightRowA = CattleGroupRowsStart + Array.IndexOf(Tags, "SaleOutWeight")
    End Sub

    ''' <summary>
    ''' Cell types, locks and row headers of the period and period environment rows, one entry per
    ''' row from PeriodRowsStart to PeriodEnvRowsExpandedEnd in the row order of SetupPeriodTags.
    ''' Untagged rows and the projected rows are locked.
    ''' </summary>
    Private Sub SetupPeriodRows()
        Dim PerDay As String = "(" & Get_Mass_per_Day_Units() & ")"
        ' Labels, Units and CellTypes each have 25 entries that pair up by index with consecutive
        ' rows. Labels(19), "Period Environment", must fall on PeriodEnvRowsStart for the heading
        ' to get the emphatic font.
        Dim Labels() As String = {"Period Name", "Start Date", "Start Head", "In Weight", "Period Days", "Death Loss", "Inputted ADG",
            "Projected ADG", "Inputted DMI", "Projected DMI", "Period Recipe", "", "", "", "Period BCS (1 to 9)", "Manual DMI Adjustment",
            "Manual Maintenance Adjustment", "Period Closed?", "", "Period Environment", "Temperature", "Wind Speed", "Mud Depth",
            "Coat Condition", "Hair Depth"}
        Dim Units() As String = {"", "", "", "(" & kgORlbs() & ")", "(" & RM.GetString("days") & ")", "%", PerDay, PerDay, PerDay, PerDay,
            "", "", "", "", "", "%", "%", "", "", "", "(" & CORF() & ")", "(" & kphORmph() & ")", "(" & cmORin() & ")", "", "(" & cmORin() & ")"}
        Dim CellTypes() As Object = {GeneralTextCT, GeneralCellAsDateCT, PeriodStartNumAnimalsCT, PeriodInWeightCT, PeriodDaysCT,
            PeriodDeathLossPercCT, PeriodInputtedADGCT, GeneralDecimal2CT, PeriodInputtedDMICT, GeneralDecimal2CT, comboRecipesCT,
            GeneralTextCT, GeneralTextCT, GeneralTextCT, PeriodBCS9CT, PeriodManualDMIAdjCT, PeriodManualEnvAdjCT, GeneralCheckBoxCT,
            GeneralTextCT, GeneralTextCT, PeriodTemperatureCT, PeriodWindSpeedCT, PeriodMudDepthCT, comboCoatCondCT, PeriodHairDepthCT}
        With fpsvCattleGroups
            For i As Integer = 0 To Labels.Length - 1
                Dim Row As Integer = PeriodRowsStart + i
                Dim Tag As String = CStr(.Rows(Row).Tag)
                ' Only the two section headings count as headings. The blank spacer rows get
                ' neither indent nor emphasis.
                Dim IsHeading As Boolean = (Row = PeriodRowsStart Or Row = PeriodEnvRowsStart)
                .Rows(Row).CellType = CellTypes(i)
                ' Untagged spacer rows and rows whose tag starts with PeriodProjected are outputs
                ' and are locked. Every other tagged row stays editable.
                .Rows(Row).Locked = String.IsNullOrEmpty(Tag) OrElse Tag.StartsWith("PeriodProjected")
                ' Labelled rows get the indent in front of their translated label, e.g. Start Date
                ' becomes RowHeaderIndentStr followed by the translation. Headings and blank rows
                ' are not indented.
                .RowHeader.Cells(Row, 0).Value = If(IsHeading Or Labels(i) = "", "", RowHeaderIndentStr) & RM.GetString(Labels(i))
                .RowHeader.Cells(Row, 1).Value = Units(i)
                If IsHeading Then
                    .Rows(Row).Font = My.Settings.ProgramFontEmphatic
                    .RowHeader.Cells(Row, 0).Font = My.Settings.ProgramFontEmphatic
                End If
                ' ManualDMIAdjRow records where the manual DMI adjustment row landed.
                If Tag = "PeriodManualDMIAdj" Then ManualDMIAdjRow = Row
            Next
        End With
    End Sub

    Sub AutoSizeAllColumnsInFPSheet(ByRef FarPointSpread As FpSpread, ByVal SheetIndex As Integer, Optional ByVal FirstCol As Integer = -1, Optional ByVal LastCol As Integer = -1)
        ' The sheet is picked from the spread by index. -1 for FirstCol or LastCol is passed on
        ' unchanged.
        AutoSizeAllColsInFPSheet(FarPointSpread.Sheets(SheetIndex), FirstCol, LastCol)
    End Sub
#End Region

#Region "Erase and populate"
    ' Each Erase clears the values of its section's rows right of the expand button column.
    Sub EraseGroupColumns()
        ' Groups fill columns from CGColsStart, so clearing starts there. This covers the
        ' collapsed rows as well as the expanded ones.
        EraseRows(CattleGroupRowsStart, CattleGroupRowsExpandedEnd, CGColsStart)
        EraseRows(ProjectionSwitchesRowsStart, ProjectionSwitchesRowsExpandedEnd, CGColsStart)
    End Sub

    Sub EraseEconomicsColumns()
        EraseRows(EconomicsRowsStart, EconomicsRowsExpandedEnd, CGColsStart)
    End Sub

    ''' <summary>
    ''' Also takes the closed-period locks off, since the next group's periods use the same columns.
    ''' </summary>
    Sub ErasePeriodColumns()
        EraseRows(PeriodRowsStart, PeriodEnvRowsExpandedEnd, PeriodColsStart)
        ' Every column to the last one is unlocked, not only this group's periods. A group shown
        ' before may have had closed periods further right.
        For Col As Integer = PeriodColsStart To MaxColCount - 1
            UnLockPeriod(Col)
            UnLockPeriodEnv(Col)
        Next
    End Sub

    Sub EraseGroupTotalsColumns()
        EraseRows(GroupTotalsRowsStart, GroupTotalsRowsExpandedEnd, CGColsStart)
    End Sub

    Sub EraseDesiredWeightColumns()
        EraseRows(DesiredWeightRowsStart, DesiredWeightRowsExpandedEnd, CGColsStart)
    End Sub

    Private Sub EraseRows(FirstRow As Integer, LastRow As Integer, FirstCol As Integer)
        ' One range assignment clears the values through the last column. Cell types and locks are
        ' left in place.
        fpsvCattleGroups.Cells(FirstRow, FirstCol, LastRow, MaxColCount - 1).Value = Nothing
    End Sub

    ''' <summary>
    ''' Writes one column per period of CurrentCG from PeriodColsStart. Each tagged row shows the
    ''' period property its tag names, in display units.
    ''' </summary>
    Sub PopulatePeriodRows()
        ' Col starts one left of PeriodColsStart and is advanced at the top of the loop, so the
        ' first period lands on PeriodColsStart.
        Dim Col As Integer = PeriodColsStart - 1
        With fpsvCattleGroups
            For Each P As clsPeriods In CurrentCG.Periods
                Col += 1
                For Row As Integer = PeriodRowsStart To PeriodEnvRowsExpandedEnd
                    Dim Tag As String = CStr(.Rows(Row).Tag)
                    If String.IsNullOrEmpty(Tag) Then Continue For
                    ' The row tag is the name of a clsPeriods property read late-bound. A tag with
                    ' no matching property makes CallByName throw.
                    Dim Value As Object = CallByName(P, Tag, CallType.Get)
                    Select Case Tag
                        Case "PeriodCoatCondition"
                            ' Coat condition is stored as an item of comboCoatCondCT and is shown
                            ' in its translated form.
                            Value = GetTranslatedItem(comboCoatCondCT, CStr(Value))
                        Case "PeriodProjectedADG", "PeriodProjectedDMI"
                            ' Projected ADG and DMI go through DisplayWeight. Every other value is
                            ' converted by its tag with ConvertValue.
                            Value = DisplayWeight(Value)
                        Case Else
                            Value = ConvertValue(Tag, 1, Value)
                    End Select
                    .Cells(Row, Col).Value = Value
                Next
                ' The locks are applied after the values are written. ErasePeriodColumns removes
                ' them before the next group is drawn.
                If P.PeriodClosed Then
                    LockPeriod(Col)
                    LockPeriodEnv(Col)
                End If
            Next
        End With
        ' Example: 3 periods with PeriodColsStart 4 give PeriodColsEnd 6. With no periods it would
        ' be PeriodColsStart - 1.
        PeriodColsEnd = PeriodColsStart + CurrentCG.Periods.Count - 1
        CurrentPeriodsCount = CurrentCG.Periods.Count
        ' The row visibility is redone only when a mode had already been recorded and the setting
        ' has changed since.
        If RowsProgramMode <> "" And RowsProgramMode <> My.Settings.ProgramMode Then
            RowsProgramMode = My.Settings.ProgramMode
            HandleProgramModeRowVisibility()
        End If
    End Sub
#End Region

#Region "Closed periods"
    ' A closed period's input cells are locked, all but its Closed check box so it can be
    ' reopened. Unlocking gives each cell back its row's lock, so output rows stay locked.
    Sub LockPeriod(ByVal Col As Integer)
        ' The period section runs from its heading row. The environment section starts one row
        ' below its heading, since the heading holds no input.
        SetPeriodLocks(PeriodRowsStart, PeriodRowsExpandedEnd, Col, True)
    End Sub

    Sub LockPeriodEnv(ByVal Col As Integer)
        SetPeriodLocks(PeriodEnvRowsStart + 1, PeriodEnvRowsExpandedEnd, Col, True)
    End Sub

    Sub UnLockPeriod(ByVal Col As Integer)
        SetPeriodLocks(PeriodRowsStart, PeriodRowsExpandedEnd, Col, False)
    End Sub

    Sub UnLockPeriodEnv(ByVal Col As Integer)
        SetPeriodLocks(PeriodEnvRowsStart + 1, PeriodEnvRowsExpandedEnd, Col, False)
    End Sub

    Private Sub SetPeriodLocks(FirstRow As Integer, LastRow As Integer, Col As Integer, Lock As Boolean)
        With fpsvCattleGroups
            For Row As Integer = FirstRow To LastRow
                ' A lock request always locks. An unlock leaves a cell locked if its whole row is
                ' locked: with Lock False, a Period Name cell unlocks, but a PeriodProjectedADG
                ' cell stays locked. The Closed row is skipped either way.
                If CStr(.Rows(Row).Tag) <> "PeriodClosed" Then .Cells(Row, Col).Locked = Lock OrElse .Rows(Row).Locked
            Next
        End With
    End Sub
#End Region

#Region "Expand and collapse"
    ' Each toggle flips its section between its first rows (to ShrunkEnd) and all its rows, and
    ' keeps the state for the next opening.
    Private Sub ExpandGroups_ButtonClicked()
        ' The section's new state is also saved in the settings, so it can be restored when the
        ' form is next opened.
        CattleGroupsExpanded = ToggleSection(CattleGroupsExpanded, btnExpandGroupsCT, CattleGroupRowsShrunkEnd, CattleGroupRowsExpandedEnd)
        My.Settings.frmCattleGroupsGroupExpanded = CattleGroupsExpanded
    End Sub

    Private Sub ExpandEconomics_ButtonClicked()
        ' Math.Min keeps this toggle off the projection switches rows should the two bands meet.
        EconomicsExpanded = ToggleSection(EconomicsExpanded, btnExpandEconomicsCT, EconomicsRowsShrunkEnd, Math.Min(EconomicsRowsExpandedEnd, ProjectionSwitchesRowsStart - 1))
        My.Settings.frmCattleGroupsEconomicsExpanded = EconomicsExpanded
    End Sub

    Private Sub ExpandProjectionSwitches_ButtonClicked()
        ProjectionSwitchesExpanded = ToggleSection(ProjectionSwitchesExpanded, btnExpandProjectionSwitchesCT, ProjectionSwitchesRowsShrunkEnd, ProjectionSwitchesRowsExpandedEnd)
        My.Settings.frmCattleGroupsProjectionSwitchesExpanded = ProjectionSwitchesExpanded
    End Sub

    ''' <summary>
    ''' Rows of the other program mode stay hidden when the periods are expanded.
    ''' </summary>
    Private Sub ExpandPeriods_ButtonClicked()
        ' Expanding shows every row of the section, so the rows of the other mode have to be
        ' hidden again just below.
        PeriodsExpanded = ToggleSection(PeriodsExpanded, btnExpandPeriodsCT, PeriodRowsShrunkEnd, PeriodRowsExpandedEnd)
        My.Settings.frmCattleGroupsPeriodsExpanded = PeriodsExpanded
        ' Collapsing hides every row past PeriodRowsShrunkEnd, so no mode check is needed in that
        ' case.
        If Not PeriodsExpanded Then Exit Sub
        Dim Accounting As Boolean = (My.Settings.ProgramMode = "Accounting")
        ' In Accounting mode the inputted ADG and DMI rows are shown and the projected and manual
        ' adjustment rows hidden. In Projection mode it is the reverse.
        For Row As Integer = PeriodRowsShrunkEnd + 1 To PeriodRowsExpandedEnd
            Select Case CStr(fpsvCattleGroups.Rows(Row).Tag)
                Case "PeriodProjectedDMI", "PeriodProjectedADG", "PeriodManualDMIAdj", "PeriodManualEnvAdj"
                    fpsvCattleGroups.Rows(Row).Visible = Not Accounting
                Case "PeriodInputtedDMI", "PeriodInputtedADG"
                    fpsvCattleGroups.Rows(Row).Visible = Accounting
            End Select
        Next
    End Sub

    Private Sub ExpandPeriodEnv_ButtonClicked()
        PeriodEnvExpanded = ToggleSection(PeriodEnvExpanded, btnExpandPeriodEnvsCT, PeriodEnvRowsShrunkEnd, PeriodEnvRowsExpandedEnd)
        My.Settings.frmCattleGroupsPeriodEnvExpanded = PeriodEnvExpanded
    End Sub

    Private Sub ExpandGroupTotals_ButtonClicked()
        GroupTotalsExpanded = ToggleSection(GroupTotalsExpanded, btnExpandGroupTotalsCT, GroupTotalsRowsShrunkEnd, GroupTotalsRowsExpandedEnd)
        My.Settings.frmCattleGroupsGroupTotalsExpanded = GroupTotalsExpanded
    End Sub

    Private Sub ExpandDesiredWeight_ButtonClicked()
        DesiredWeightExpanded = ToggleSection(DesiredWeightExpanded, btnExpandDesiredWeightCT, DesiredWeightRowsShrunkEnd, DesiredWeightRowsExpandedEnd)
        My.Settings.frmCattleGroupsDesiredWeightExpanded = DesiredWeightExpanded
    End Sub

    ''' <summary>
    ''' Returns the new state: rows ShrunkEnd + 1 to LastRow shown when expanded, and the button
    ''' showing "-" to collapse or "+" to expand.
    ''' </summary>
    Private Function ToggleSection(ByVal Expanded As Boolean, ByVal ExpandButton As Object, ByVal ShrunkEnd As Integer, ByVal LastRow As Integer) As Boolean
        Expanded = Not Expanded
        ' The whole band of rows from ShrunkEnd + 1 to LastRow is shown or hidden in one range
        ' call.
        fpsvCattleGroups.Rows(ShrunkEnd + 1, LastRow).Visible = Expanded
        ExpandButton.Text = If(Expanded, "-", "+")
        Return Expanded
    End Function
#End Region

#Region "Report sheets"
    ''' <summary>
    ''' Cost, income and price totals of the current group, for the group and per head sold.
    ''' </summary>
    Private Sub SetupProfitSummarySheet()
        ' The 14 labels pair by index with the 14 values below.
        Dim Labels() As String = {"Total Animal Purchase Cost", "Total Trucking In Fee", "Total Processing In Fee", "Total Implant Cost",
            "Total Feed Cost", "Total Int on Feed", "Total Int on Non-Feed Oper", "Total Int on Animals", "Total Yardage", "Total Sales Cost",
            "Total Trucking Out Fee", "Total Cost", "Total Sales Income", "Net Income"}
        Dim PriceLabels() As String = {"Breakeven Purchase Price", "Breakeven Avg Sale Price", "Feed Cost of Gain", "Total Cost of Gain"}
        Dim Values(), Prices() As Single
        With CurrentCG
            Values = { .CalcTtlPurchasePrice, .CalcTtlTruckingInFee, .CalcTtlProcessingInFee, .CalcTtlImplantCost, .CalcTtlFeedCost,
                .CalcTtlIntOnFeed, .CalcTtlIntOnOperations, .CalcTtlIntOnAnimals, .CalcTtlYardage, .CalcTtlSalesCost, .CalcTtlTruckingOutFee,
                .CalcTtlCost, .CalcTtlSalePrice, .CalcNetIncome}
            Prices = { .CalcBreakevenPurchPrice, .CalcBreakevenAvgSalesPrice, .CalcFeedCostOfGain, .CalcTtlCostOfGain}
        End With
        Dim HeadSold As Long = CurrentCG.CalcNumAnimalsSold
        Dim Sheet As SheetView = fpsvProfitSummary
        ' The sheet is sized to 14 + 4 + 6 = 24 rows. The title is row 0, the column headings row
        ' 2, the totals rows 3 to 16, the price heading row 18 and the prices rows 19 to 22.
        ResetReportSheet(Sheet, Labels.Length + Prices.Length + 6, 3, RM.GetString("Profit Summary"))
        Dim Row As Integer = 2
        PutCell(Sheet, Row, 1, RM.GetString("Group") & " " & CurrencyUnits, GeneralTextCT)
        PutCell(Sheet, Row, 2, "(" & CurrencySymbol & "/" & RM.GetString("Head Sold") & ")", GeneralTextCT)
        Sheet.Rows(Row).Font = My.Settings.ProgramFontEmphatic
        For i As Integer = 0 To Labels.Length - 1
            Row += 1
            PutCell(Sheet, Row, 0, RM.GetString(Labels(i)), GeneralTextCT)
            PutCell(Sheet, Row, 1, Values(i), CurrencyNoSymbol0CT)
            ' The per-head column is filled only when animals were sold, so there is no division
            ' by zero. Example: a 50000 total with 100 head sold shows 500.
            If HeadSold > 0 Then PutCell(Sheet, Row, 2, Values(i) / HeadSold, CurrencyNoSymbol2CT)
        Next
        Row += 2
        PutCell(Sheet, Row, 1, "(" & CurrencySymbol & "/" & ckgORcwt() & ")", GeneralTextCT)
        Sheet.Rows(Row).Font = My.Settings.ProgramFontEmphatic
        For i As Integer = 0 To Prices.Length - 1
            Row += 1
            PutCell(Sheet, Row, 0, RM.GetString(PriceLabels(i)), GeneralTextCT)
            ' Prices are given per unit of weight and converted by DisplayPerWeight for the
            ' header's currency per ckg or cwt unit.
            PutCell(Sheet, Row, 1, DisplayPerWeight(Prices(i)), CurrencyNoSymbol2CT)
        Next
        SetRowHeights(Sheet, 0, Sheet.RowCount - 1, My.Settings.RowHeightMultiplier)
        ' Clearing the flag marks the sheet as current until something sets it again.
        NeedsReDrawProfitSummary = False
    End Sub

    ''' <summary>
    ''' The per-period costs that clsPeriods.PerformSummaryCalcs spreads over the current group's
    ''' periods, per head and per group, with a total column.
    ''' </summary>
    Private Sub SetupPeriodCostsSheet()
        ' Each name is the prefix of two period properties. Adding a basis gives, e.g.,
        ' "RecipeCost" and "PerHdPerPrd" → "RecipeCostPerHdPerPrd". Costs and Labels pair by
        ' index.
        Dim Costs() As String = {"RecipeCost", "YardageCost", "IntCostOnAnimals", "IntCostOnFdAndOps", "TruckingCost", "ProcessingCost",
            "ImplantCost", "SalesCost", "TtlFdAndOpsAndInt", "PurchaseCost"}
        Dim Labels() As String = {"Feed Cost", "Yardage", "Interest on Animals", "Interest on Feed and Operations", "Trucking", "Processing",
            "Implants", "Sales Cost", "Total Feed, Operations and Interest", "Purchase Cost"}
        Dim NumPeriods As Integer = CurrentCG.Periods.Count
        ' The per-period costs read below are produced by PerformSummaryCalcs, so it runs first in
        ' the current mode.
        CurrentCG.ProgramMode = My.Settings.ProgramMode
        CurrentCG.PerformSummaryCalcs()
        Dim Sheet As SheetView = fpsvPeriodCosts
        ' Column 0 holds the labels, columns 1 to NumPeriods the periods, and the last column the
        ' totals. The 2 * 10 + 11 = 31 rows cover the headings on rows 2 to 5, the per-head block
        ' on rows 7 to 17 and the per-group block on rows 19 to 29.
        ResetReportSheet(Sheet, 2 * Costs.Length + 11, NumPeriods + 2, RM.GetString("Period Costs"))
        Dim Headings() As String = {"Period Name", "Start Date", "Period Days", "Start Head"}
        For i As Integer = 0 To Headings.Length - 1
            PutCell(Sheet, i + 2, 0, RM.GetString(Headings(i)), GeneralTextCT)
        Next
        Sheet.Rows(2).Font = My.Settings.ProgramFontEmphatic
        PutCell(Sheet, 2, NumPeriods + 1, RM.GetString("Total"), GeneralTextCT)
        For p As Integer = 0 To NumPeriods - 1
            With CurrentCG.Periods(p)
                PutCell(Sheet, 2, p + 1, .PeriodName, GeneralTextCT)
                PutCell(Sheet, 3, p + 1, .PeriodStartDate, GeneralCellAsDateCT)
                PutCell(Sheet, 4, p + 1, .PeriodDays, GeneralDecimal0CT)
                PutCell(Sheet, 5, p + 1, .PeriodStartNumAnimals, GeneralDecimal0CT)
            End With
        Next
        Dim Row As Integer = 6
        For Each Basis As String In {"PerHdPerPrd", "PerGrpPerPrd"}
            Row += 1
            PutCell(Sheet, Row, 0, RM.GetString(If(Basis = "PerHdPerPrd", "Costs per Head", "Costs per Group")) & " " & CurrencyUnits, GeneralTextCT)
            Sheet.Cells(Row, 0).Font = My.Settings.ProgramFontEmphatic
            For i As Integer = 0 To Costs.Length - 1
                Row += 1
                ' Each cost row is totalled across all periods of the group.
                Dim Total As Single = 0
                PutCell(Sheet, Row, 0, RowHeaderIndentStr & RM.GetString(Labels(i)), GeneralTextCT)
                For p As Integer = 0 To NumPeriods - 1
                    ' The late-bound property value is converted to Single as it is assigned.
                    Dim Cost As Single = CallByName(CurrentCG.Periods(p), Costs(i) & Basis, CallType.Get)
                    Total += Cost
                    PutCell(Sheet, Row, p + 1, Cost, CurrencyNoSymbol2CT)
                Next
                PutCell(Sheet, Row, NumPeriods + 1, Total, CurrencyNoSymbol2CT)
            Next
            Row += 1
        Next
        SetRowHeights(Sheet, 0, Sheet.RowCount - 1, My.Settings.RowHeightMultiplier)
        NeedsReDrawPeriodCosts = False
    End Sub

    ''' <summary>
    ''' The profit projection inputs (editable cells tagged with the clsProfitProjections property
    ''' each sets, see ProfitProjectionsDataChanged) and, for each key ingredient price, the net
    ''' income per head sold over purchase and sale prices with the breakeven prices.
    ''' </summary>
    Private Sub SetupProfitProjectionSheet()
        ' The profit arrays read below are recalculated first, so the sheet shows current results.
        ReCalcProfitProjections(ProfitProjections)
        ' The key ingredient cell offers only the feeds in the current group.
        GroupFeedsComboCT = CreateGroupFeedsComboCT(CurrentCG.GroupProFeedIDs)
        Dim PP As clsProfitProjections = ProfitProjections
        Dim Tags() As String = {"ProfitProjName", "ProfitProjDate", "ProfitProjNotes", "KeyIngredProFeedID", "KeyIngredPriceMedian",
            "KeyIngredPriceInc", "PurchPriceMedian", "PurchPriceInc", "SalePriceMedian", "SalePriceInc"}
        Dim Labels() As String = {"Profit Projection Name", "Profit Projection Date", "Notes", "Key Ingredient", "Key Ingredient Price Median",
            "Key Ingredient Price Increment", "Purchase Price Median", "Purchase Price Increment", "Sale Price Median", "Sale Price Increment"}
        Dim CellTypes() As Object = {GeneralTextCT, GeneralCellAsDateCT, GeneralTextCT, GroupFeedsComboCT, GeneralDecimal2CT,
            GeneralDecimal2CT, GeneralDecimal2CT, GeneralDecimal2CT, GeneralDecimal2CT, GeneralDecimal2CT}
        Dim FeedPriceUnit As String = "(" & CurrencySymbol & perMTORET() & ")"
        Dim PriceUnit As String = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"
        ' For the key ingredient, the unit column shows the ingredient's name instead of a unit.
        Dim Units() As String = {"", "", "", PP.KeyIngred.Name, FeedPriceUnit, FeedPriceUnit, PriceUnit, PriceUnit, PriceUnit, PriceUnit}
        Dim NumSale As Integer = PP.SalePrices.Length
        Dim NumPurch As Integer = PP.PurchPrices.Length
        Dim Sheet As SheetView = fpsvProfitProjection
        ' Each key ingredient price takes NumPurch + 4 rows: a heading, the sale price row, one
        ' row per purchase price, the breakeven row and a blank row. Example: with one key price
        ' and 3 purchase prices, the block fills rows 13 to 18 of a 20-row sheet. The columns are
        ' the purchase price, one per sale price, and the breakeven column.
        ResetReportSheet(Sheet, Tags.Length + 3 + PP.KeyIngredPrices.Length * (NumPurch + 4), NumSale + 2, RM.GetString("Profit Projections"))
        For i As Integer = 0 To Tags.Length - 1
            ' The key ingredient cell shows the feed ID saved in the settings. The other inputs
            ' come from the projection's properties, in display units.
            Dim Value As Object = If(Tags(i) = "KeyIngredProFeedID", My.Settings.ProfitProjKeyIngredProFeedID,
                                     ConvertValue(Tags(i), 1, CallByName(PP, Tags(i), CallType.Get)))
            PutCell(Sheet, i + 2, 0, RM.GetString(Labels(i)), GeneralTextCT)
            PutCell(Sheet, i + 2, 1, Value, CellTypes(i))
            ' ResetReportSheet locks every cell, so only these input cells are unlocked again.
            Sheet.Cells(i + 2, 1).Tag = Tags(i)
            Sheet.Cells(i + 2, 1).Locked = False
            PutCell(Sheet, i + 2, 2, Units(i), GeneralTextCT)
        Next
        Dim Row As Integer = Tags.Length + 3
        For k As Integer = 0 To PP.KeyIngredPrices.Length - 1
            ' The heading shows the key ingredient price in display units, formatted to two
            ' decimals.
            PutCell(Sheet, Row, 0, RM.GetString("Key Ingredient Price") & " " & Format(ConvertValue("KeyIngredPriceMedian", 1, PP.KeyIngredPrices(k)), "0.00") &
                    " " & FeedPriceUnit & ": " & RM.GetString("Net Income per Head Sold") & " " & CurrencyUnits, GeneralTextCT)
            ' The heading spans all NumSale + 2 columns.
            Sheet.Cells(Row, 0).ColumnSpan = NumSale + 2
            Sheet.Rows(Row).Font = My.Settings.ProgramFontEmphatic
            Row += 1
            PutCell(Sheet, Row, 0, RM.GetString("Purchase Price") & " \ " & RM.GetString("Sale Price") & " " & PriceUnit, GeneralTextCT)
            For j As Integer = 0 To NumSale - 1
                PutCell(Sheet, Row, j + 1, ConvertValue("SalePriceMedian", 1, PP.SalePrices(j)), GeneralDecimal2CT)
            Next
            PutCell(Sheet, Row, NumSale + 1, RM.GetString("Breakeven Avg Sale Price"), GeneralTextCT)
            Sheet.Rows(Row).Font = My.Settings.ProgramFontEmphatic
            For i As Integer = 0 To NumPurch - 1
                Row += 1
                PutCell(Sheet, Row, 0, ConvertValue("PurchPriceMedian", 1, PP.PurchPrices(i)), GeneralDecimal2CT)
                For j As Integer = 0 To NumSale - 1
                    ' Profits is indexed by key ingredient price, purchase price and sale price,
                    ' in that order.
                    PutCell(Sheet, Row, j + 1, PP.Profits(k, i, j), CurrencyNoSymbol2CT)
                Next
                ' The breakeven sale price depends on the key price and the purchase row. The
                ' breakeven purchase price below depends on the key price and the sale column.
                PutCell(Sheet, Row, NumSale + 1, DisplayPerWeight(PP.BrkEvenSalePrice(k, i)), GeneralDecimal2CT)
            Next
            Row += 1
            PutCell(Sheet, Row, 0, RM.GetString("Breakeven Purchase Price"), GeneralTextCT)
            For j As Integer = 0 To NumSale - 1
                PutCell(Sheet, Row, j + 1, DisplayPerWeight(PP.BrkEvenPurchPrice(k, j)), GeneralDecimal2CT)
            Next
            Row += 2
        Next
        SetRowHeights(Sheet, 0, Sheet.RowCount - 1, My.Settings.RowHeightMultiplier)
        NeedsReDrawProfitProjections = False
    End Sub

    ''' <summary>
    ''' Empties a report sheet, sizes it, locks every cell and writes its title row.
    ''' </summary>
    Private Sub ResetReportSheet(Sheet As SheetView, RowCount As Integer, ColCount As Integer, Title As String)
        With Sheet
            .RowHeaderVisible = False
            .ColumnHeaderVisible = False
            .RowCount = RowCount
            .ColumnCount = ColCount
            ' With dataOnly False, formatting is cleared as well as values, across the new size.
            .ClearRange(0, 0, RowCount, ColCount, False)
            .SetMultipleColumnWidths(0, ColCount, 110)
            .Columns(0).Width = 260
            ' Every cell is locked here. Callers unlock the cells meant for input afterwards.
            .Cells(0, 0, RowCount - 1, ColCount - 1).Locked = True
            .Cells(0, 0).Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            ' The title cell spans every column, so its text is not cut off by column 0's width.
            .Cells(0, 0).ColumnSpan = ColCount
        End With
        ' Example title: "Profit Summary - " followed by the current group's name.
        PutCell(Sheet, 0, 0, Title & " - " & CurrentCG.GroupName, GeneralTextCT)
    End Sub

    Private Sub PutCell(Sheet As SheetView, Row As Integer, Col As Integer, Value As Object, CellType As Object)
        ' The cell type is set before the value, so the value is written into the type the cell
        ' will show.
        Sheet.Cells(Row, Col).CellType = CellType
        Sheet.Cells(Row, Col).Value = Value
    End Sub
#End Region

End Class
