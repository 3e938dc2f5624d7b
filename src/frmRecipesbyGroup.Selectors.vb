' Handles the selector combos, the period toolbar buttons and the column-sizing helper of this
' form. Changing the cattle group, economics or environment combo stores the choice in
' My.Settings, updates CurrentCG, recalculates and redraws. An environment change also rewrites
' and saves each period's environmental data. The flags FormShown, FormIsClosing, FormIsReLoading
' and SelectorCombosBeingUpdated are shared guards: the Shown and Closing handlers set two of
' them, SetupEnvCombo raises the last one while it fills its combo, and each selection handler
' exits early while any of them blocks. Period create and delete change the database first, then
' the in-memory group, and then call CalculateAcctOrProj and ReDrawForm.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint
Imports System.ComponentModel

Partial Public Class frmRecipesbyGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are only touched while the period section is expanded. Rows are sorted by their Tag
    ''' string, and any row whose tag is in neither list keeps its current visibility.
    ''' </summary>
    Private Sub HandleProgramModeRowVisibility()
        'Set row visibility based on program mode:
        If PeriodsExpanded Then
            Dim r As Row
            For Each r In fpsvSimulation.Rows
                Dim TagValue = r.Tag
                ' Projected and manual-adjustment rows show in every mode except Accounting.
                Dim ProjectionOnlyRow As Boolean = (TagValue = "PeriodProjectedDMI" OrElse TagValue = "PeriodProjectedADG" OrElse TagValue = "PeriodManualDMIAdj") OrElse TagValue = "PeriodManualEnvAdj"
                If ProjectionOnlyRow Then
                    If My.Settings.ProgramMode = "Accounting" Then
                        r.Visible = False
                    Else
                        r.Visible = True
                    End If
                Else
                    ' Inputted DMI and ADG rows are the reverse case and show only in Accounting
                    ' mode.
                    Dim AccountingOnlyRow As Boolean = (TagValue = "PeriodInputtedDMI" OrElse TagValue = "PeriodInputtedADG")
                    If AccountingOnlyRow Then
                        If My.Settings.ProgramMode = "Accounting" Then
                            r.Visible = True
                        Else
                            r.Visible = False
                        End If
                    End If
                End If
            Next
        End If
        ' This runs only when the section is currently expanded. PeriodEnvExpanded is given a
        ' mode-dependent value before ExpandPeriodEnv_ButtonClicked is called, so that handler
        ' runs with the flag already set for the current mode.
        If PeriodEnvExpanded Then 'Make sure that Period Environmental section is always un-expanded in Accounting Mode:
            If My.Settings.ProgramMode = "Accounting" Then
                PeriodEnvExpanded = True
                ExpandPeriodEnv_ButtonClicked()
            Else
                PeriodEnvExpanded = False
                ExpandPeriodEnv_ButtonClicked()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets each column in the range to the width the sheet reports as preferred. A value of -1 for
    ''' FirstCol means column 0, and -1 for LastCol means the sheet's last column. The end is then
    ''' raised to at least MinColCount - 1. For example, with 5 columns and MinColCount 8, columns 0
    ''' to 7 are processed.
    ''' </summary>
    Private Sub AutoSizeAllColumnsInFPSheet(ByRef FarPointSpread As FarPoint.Win.Spread.FpSpread, ByVal SheetIndex As Integer, Optional ByVal FirstCol As Integer = -1, Optional ByVal LastCol As Integer = -1)
        Dim AutoWidth As Single
        Dim firstColToAutoSize As Integer
        If FirstCol = -1 Then firstColToAutoSize = 0 Else firstColToAutoSize = FirstCol
        Dim lastColToAutoSize As Integer
        If LastCol = -1 Then lastColToAutoSize = FarPointSpread.Sheets(SheetIndex).ColumnCount - 1 Else lastColToAutoSize = LastCol
        If lastColToAutoSize < MinColCount - 1 Then lastColToAutoSize = MinColCount - 1

        ' The first exception ends the loop without a message, so columns sized before it keep
        ' their new widths.
        Try
            For iCol As Integer = firstColToAutoSize To lastColToAutoSize
                AutoWidth = FarPointSpread.Sheets(SheetIndex).GetPreferredColumnWidth(iCol)
                FarPointSpread.Sheets(SheetIndex).Columns(iCol).Width = AutoWidth
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub comboCattleGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCattleGroup.SelectedIndexChanged
        ' This skips selection events raised while the form loads, closes, reloads, refills its
        ' combos or renames a group, because at those times the combo index does not reflect a
        ' choice by the user.
        If Me.FormShown = False OrElse Me.FormIsClosing = True OrElse Me.FormIsReLoading = True OrElse Me.SelectorCombosBeingUpdated _
        OrElse Me.CattleGroupBeingRenamed Then Exit Sub
        If comboCattleGroup.SelectedIndex < 0 Then
            Exit Sub
        End If
        ' The selection is saved to My.Settings before the group loads, so the same group can be
        ' restored the next time the combo is populated.
        Try
            'Record Selection:
            My.Settings.CurrentCattleGroupSelectedIndex = comboCattleGroup.SelectedIndex
            My.Settings.CurrentCattleGroupID = CInt(comboCattleGroup.SelectedValue)
            My.Settings.CurrentCattleGroupArrivalDate = comboCattleGroup.SelectedItem.GroupArrivalDate
            My.Settings.CurrentCattleGroupName = comboCattleGroup.SelectedItem.GroupName
            My.Settings.Save()
            'Deal with move to a new Cattle Group
            TSBPastePeriod.Enabled = False
            ' Old period columns are erased before LoadCattleGroup fills the sheet with the new
            ' group. Projections are recalculated only in Projection mode, and ProgramMode is
            ' assigned before PerformSummaryCalcs so the summary uses the mode in effect.
            ErasePeriodColumns()
            LoadCattleGroup()
            If My.Settings.ProgramMode = "Projection" Then
                RunProjections()
            End If
            CurrentCG.ProgramMode = My.Settings.ProgramMode
            CurrentCG.PerformSummaryCalcs()
            ReDrawForm()
            fpsSimulation.Focus()
        Catch ex As Exception
            MsgBox("An exception occurred While selecting the Cattle Group in the Simulation Form.  The exception was:" & vbNewLine & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub comboEconomics_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboEconomics.SelectedIndexChanged
        If Me.FormShown = False OrElse Me.FormIsClosing = True OrElse Me.FormIsReLoading = True OrElse Me.SelectorCombosBeingUpdated Then Exit Sub
        Try
            If IsNothing(comboEconomics.SelectedItem) Then Exit Sub
            ' The template object is built from the selected item before the prompt. The settings
            ' below are saved even if the user then declines the prompt, but CurrentCG keeps its
            ' old economics in that case.
            Dim newEconTemplate As New clsEconomics(comboEconomics.SelectedItem, "")
            'Record Selection:
            My.Settings.CurrentEconomicsSelectedIndex = comboEconomics.SelectedIndex
            My.Settings.CurrentEconomicsID = CInt(comboEconomics.SelectedValue)
            My.Settings.CurrentEconomicsName = comboEconomics.SelectedItem.EconName
            My.Settings.Save()
            Dim ContinueWithImport As Boolean = PromptForPermanentSaveOfEconChanges(comboEconomics.Text, CurrentCG.NameAndDate)
            ' The in-memory group is updated and redrawn first, and only then written to the
            ' database. SetRelatedFormsRefreshStatus runs last.
            If ContinueWithImport = True Then
                CurrentCG.Economics = newEconTemplate
                CurrentCG.ProgramMode = My.Settings.ProgramMode
                CurrentCG.PerformSummaryCalcs()
                ReDrawForm()
                fpsSimulation.Focus()
                DBUpdateCattleGroup(CurrentCG, False)
                SetRelatedFormsRefreshStatus()
            End If
        Catch ex As Exception
            MsgBox(RM.GetString("An exception occurred while selecting the Economics Template in the Cattle Groups Form.") & vbNewLine & vbNewLine & RM.GetString("The exception was:") & vbNewLine & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting a template stores the choice and asks whether to continue. If the user agrees,
    ''' every period of the current group gets the template's monthly data, and each period is saved
    ''' as it is done.
    ''' </summary>
    Private Sub cboEnvironment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEnvironment.SelectedIndexChanged
        If Me.FormShown = False OrElse Me.FormIsClosing = True OrElse Me.FormIsReLoading = True OrElse Me.SelectorCombosBeingUpdated Then Exit Sub
        Try
            'Record Selection:
            My.Settings.CurrentEnvironmentSelectedIndex = cboEnvironment.SelectedIndex
            My.Settings.CurrentEnvironmentName = cboEnvironment.SelectedItem
            My.Settings.Save()
            Dim ContinueWithImport As Boolean = PromptForPermanentSaveOfEnvChanges(My.Settings.CurrentEnvironmentName, CurrentCG.NameAndDate)
            If ContinueWithImport = True Then
                ' Env_Templates is indexed by the combo index, so the combo items must stay in the
                ' same order as Env_Templates, as SetupEnvCombo builds them.
                If Env_Templates.Count > 0 And cboEnvironment.SelectedIndex >= 0 Then
                    CurEnv_Template = Env_Templates.Item(cboEnvironment.SelectedIndex)
                    CurrentCG.EnvName = CurEnv_Template.Name
                    ' Periods are saved under the group's own mode, or under Accounting when that
                    ' mode is empty.
                    Dim CGProgramMode As String = "Accounting"
                    If Not String.IsNullOrEmpty(CurrentCG.ProgramMode) Then CGProgramMode = CurrentCG.ProgramMode
                    For Each p As clsPeriods In CurrentCG.Periods
                        ' Setting 0 passes the period's start date and length to the template. Any
                        ' other value locates the period by the minutes from January 1 of its
                        ' start year to the period's midpoint.
                        If My.Settings.EnvTemplateImportMthd = 0 Then 'Period Month algorithm
                            p.ApplyMonthlyEnvTemplate(CurEnv_Template, p.PeriodStartDate, p.PeriodDays)
                            DBUpdatePeriod(p, CGProgramMode)
                        Else ' Monthly-interval-from-start-of-year algorithm
                            Dim MidPeriodDate As Date
                            'Get start year of Period
                            Dim PeriodStartYear As Integer = DatePart(DateInterval.Year, p.PeriodStartDate)
                            Dim FirstDayOfYear As Date = DateSerial(PeriodStartYear, 1, 1)
                            'Set MidPeriodDate to a date half way through the period and squarely in its middle month:
                            MidPeriodDate = DateAdd(DateInterval.Minute, p.PeriodDays * 720, p.PeriodStartDate)
                            'Get the minutes from the start of the year to the period's middle date
                            Dim MinutesToMidPeriodDate As Long = DateDiff(DateInterval.Minute, FirstDayOfYear, MidPeriodDate)
                            ' PeriodDays * 720 minutes is half the period, because a day has 1440
                            ' minutes. Take a 30-day period that starts on January 1: 30 * 720 =
                            ' 21600 minutes, which is 15 days, so MinutesToMidPeriodDate is 21600.
                            p.ApplyMonthlyEnvTemplate(CurEnv_Template, MinutesToMidPeriodDate)
                            DBUpdatePeriod(p, CGProgramMode)
                        End If
                    Next
                    'Run cascade update if item is checked and Cattle Group is in Projection mode:
                    If Me.CheckBoxCascadeUpdatePeriods.Checked = True And My.Settings.ProgramMode = "Projection" _
                    And ((CurrentCG.AdjustDMI = True And CurrentCG.AutoAdjustDMIEnv = True) Or (CurrentCG.AdjustMaintenance = True And CurrentCG.AutoAdjustMaint = True)) Then
                        ' The cascade runs only when the checkbox is ticked, the program is in
                        ' Projection mode and the group has either DMI or maintenance
                        ' auto-adjusting from the environment. The whole group is then
                        ' recalculated from index 0 and saved.
                        CalculateProjections(CurrentCG, 0)
                        DBUpdateCattleGroup(CurrentCG, True)
                    End If
                    CurrentCG.ProgramMode = My.Settings.ProgramMode
                    CurrentCG.PerformSummaryCalcs()
                    SetRelatedFormsRefreshStatus()
                    ReDrawForm()
                End If
            End If
        Catch ex As Exception
            MsgBox(RM.GetString("An exception occurred while selecting the Environmental Template in the Simulation Form.  The exception was:") + vbNewLine + vbNewLine + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Environment is set up first, then economics, then cattle group. Each one is preselected from
    ''' the ID or name stored in My.Settings.
    ''' </summary>
    Private Sub InitializeComboBoxValues()
        SetupEnvCombo()
        PopulateEconomicsCombo(comboEconomics, My.Settings.CurrentEconomicsID)
        PopulateCattleGroupCombo(comboCattleGroup, My.Settings.CurrentCattleGroupID)
    End Sub

    Private Sub InitializeCellTypes()
        comboRecipesCT.Items = DBGetRecipeListStr("RecipeName")
        comboRecipesCT.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
        comboRecipesCT.MaxDrop = 20
    End Sub

    ''' <summary>
    ''' SelectorCombosBeingUpdated stays raised while items are added and preselected, so
    ''' cboEnvironment_SelectedIndexChanged returns at once. It is lowered on both the normal path
    ''' and the exception path.
    ''' </summary>
    Private Sub SetupEnvCombo()
        SelectorCombosBeingUpdated = True
        Try
            cboEnvironment.Items.Clear()
            EnvTemplatesCount = Env_Templates.Count
            My.Settings.EnvTemplatesCount = EnvTemplatesCount
            If Env_Templates.Count > 0 Then
                For I As Integer = 0 To Env_Templates.Count - 1
                    cboEnvironment.Items.Add(Env_Templates.Item(I).Name)
                Next

                ' An empty stored name selects the first template. Otherwise the stored name is
                ' matched, and the resulting name and index are written back to the settings.
                Dim temp As String = My.Settings.CurrentEnvironmentName
                If temp = "" Then
                    cboEnvironment.SelectedIndex = 0
                Else
                    cboEnvironment.SelectedItem = temp
                    My.Settings.CurrentEnvironmentName = cboEnvironment.SelectedItem
                    My.Settings.CurrentEnvironmentSelectedIndex = cboEnvironment.SelectedIndex
                    My.Settings.Save()
                End If
            Else
                ' With no templates, the settings are reset to an empty name and index 0.
                My.Settings.CurrentEnvironmentName = ""
                My.Settings.CurrentEnvironmentSelectedIndex = 0
                My.Settings.Save()
            End If
            SelectorCombosBeingUpdated = False
        Catch ex As Exception
            SelectorCombosBeingUpdated = False
        End Try
    End Sub

    Private Sub btnOpenCattleGroup_Click(sender As Object, e As EventArgs) Handles btnOpenCattleGroup.Click
        OpenCattleGroupsForm(False, False)
    End Sub

    ''' <summary>
    ''' An already open cattle groups form is reused unless AlwaysOpenNew is set. Otherwise a new
    ''' one is created as an MDI child of FormMain. In both paths it is moved to the current group
    ''' after showing. When ShowDialog is used, that call runs only after the dialog closes.
    ''' </summary>
    Private Sub OpenCattleGroupsForm(AlwaysOpenNew As Boolean, ShowAsDialog As Boolean)
        Dim CattleGroupsFormIsOpen As Boolean =
            Application.OpenForms().OfType(Of frmCattleGroupsMultiTabSpread).Any()
        If CattleGroupsFormIsOpen = True And AlwaysOpenNew = False Then
            If ShowAsDialog Then
                FormCattleGroups.ShowDialog()
            Else
                FormCattleGroups.Show()
            End If
            FormCattleGroups.SetCurrentCattleGroup(CurrentCG.GroupID)
            FormCattleGroups.BringToFront()
        Else
            Me.Cursor = Cursors.WaitCursor
            FormCattleGroups = New frmCattleGroupsMultiTabSpread
            FormCattleGroups.MdiParent = FormMain
            If ShowAsDialog Then
                FormCattleGroups.ShowDialog()
            Else
                FormCattleGroups.Show()
            End If
            FormCattleGroups.SetCurrentCattleGroup(CurrentCG.GroupID)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' OpenFormOfSpecifiedType reports whether the economics form is open. Only then is that form
    ''' pointed at the template selected in comboEconomics.
    ''' </summary>
    Private Sub OpenEconomicsForm(AlwaysOpenNew As Boolean, ShowAsDialog As Boolean)
        Dim EconomicsFormIsOpen As Boolean = OpenFormOfSpecifiedType("frmEconomics", False, False)
        If EconomicsFormIsOpen Then
            FormEconomics.SetCurrentEconomicTemplate(CLng(comboEconomics.SelectedValue))
        End If
    End Sub

    Private Sub btnOpenEconomics_Click(sender As Object, e As EventArgs) Handles btnOpenEconomics.Click
        OpenEconomicsForm(False, False)
    End Sub

    Private Sub btnOpenEnvironment_Click(sender As Object, e As EventArgs) Handles btnOpenEnvironment.Click
        OpenEnvironmentForm(False, False)
    End Sub

    ''' <summary>
    ''' The environment form is pointed at the selected template name only when
    ''' OpenFormOfSpecifiedType reports it as open.
    ''' </summary>
    Private Sub OpenEnvironmentForm(AlwaysOpenNew As Boolean, ShowAsDialog As Boolean)
        Dim EnvironmentFormIsOpen As Boolean = OpenFormOfSpecifiedType("frmMonthlyEnv", False, False)
        If EnvironmentFormIsOpen Then
            FormMonthlyEnv.SetUp_Templates(cboEnvironment.SelectedItem)
        End If
    End Sub

    Private Sub comboCattleGroup_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles comboCattleGroup.MouseDoubleClick
        OpenCattleGroupsForm(False, False)
    End Sub

    Private Sub comboEconomics_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles comboEconomics.MouseDoubleClick
        OpenEconomicsForm(False, False)
    End Sub

    Private Sub comboEnvironment_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles cboEnvironment.MouseDoubleClick
        OpenEnvironmentForm(False, False)
    End Sub

    ''' <summary>
    ''' FormShown unblocks the selection handlers only after the form first appears, so combo
    ''' changes made during loading are ignored.
    ''' </summary>
    Private Sub frmSimulation_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FormShown = True
    End Sub

    ''' <summary>
    ''' FormIsClosing blocks the selection handlers while the form is shutting down.
    ''' </summary>
    Private Sub frmSimulation_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        FormIsClosing = True
    End Sub

    ''' <summary>
    ''' The clicked menu item's text is the period name. FillSplitButtonDropDown builds those items
    ''' from PeriodName, and the name is used as the key for both the database delete and the
    ''' in-memory delete.
    ''' </summary>
    Private Sub TSSBDeletePeriod_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBDeletePeriod.DropDownItemClicked
        sender.DropDown.Hide()
        ' A group must keep at least one period, so deletion is refused when one or none remain.
        If CurrentCG.Periods.Count <= 1 Then
            Dim Msg As String = RM.GetString("There must be at least one Period per Cattle Group, so you cannot delete the current Period.") & vbNewLine & vbNewLine & RM.GetString("Instead, either modify this Period, or create a new one before deleting this one.")
            MessageBox.Show(Msg, RM.GetString("Cannot Delete Last Period"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The default button is No, so pressing Enter does not delete.
            Dim ItemChoice As DialogResult = MessageBox.Show("Are you sure you wish to delete the Period '" & e.ClickedItem.Text &
                                                             "' from Cattle Group '" & CurrentCG.GroupName & "'?.", "Confirm Period Deletion", MessageBoxButtons.YesNo,
                                                             MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If ItemChoice = vbNo Then Exit Sub
            'Delete Period from DB
            DBDeletePeriod(e.ClickedItem.Text, CurrentCG, CurrentCG.GetPeriod(e.ClickedItem.Text))

            'Remove Period from Cattle Group in memory and redraw the form:
            CurrentCG.DeletePeriod(e.ClickedItem.Text)
            ' Totals are recalculated after removal, so values carried between periods reflect the
            ' remaining periods before the redraw.
            CalculateAcctOrProj(CurrentCG)
            ReDrawForm()
        End If
    End Sub

    ''' <summary>
    ''' Four split buttons share this handler. Their lists are rebuilt each time they open, so they
    ''' always match CurrentCG.Periods in order.
    ''' </summary>
    Private Sub FillSplitButtonDropDown(sender As Object, e As EventArgs) Handles TSSBDeletePeriod.DropDownOpening, TSSBRenamePeriod.DropDownOpening, TSSBCopyPeriod.DropDownOpening, TSSBCutPeriod.DropDownOpening
        sender.DropDownItems.Clear()
        For Each p As clsPeriods In CurrentCG.Periods
            sender.DropDownItems.Add(p.PeriodName)
        Next
    End Sub

    Private Sub TSBCreatePeriod_Click(sender As Object, e As EventArgs) Handles TSBCreatePeriod.Click
        Dim NewPeriodName As String = "New Period"
        'Get name for new Period:
        NewPeriodName = InputBox(RM.GetString("Enter a name for the new Period."), RM.GetString("Enter New Period Name"), NewPeriodName)
        ' InputBox returns an empty string on Cancel, so an empty name here and in the loop ends
        ' the command.
        If NewPeriodName = "" Then Exit Sub
        ' The user is asked again until no existing period has the same name, so period names stay
        ' unique within the group.
        Do Until CurrentCG.Periods.FindIndex(Function(p) p.PeriodName = NewPeriodName) < 0
            NewPeriodName = InputBox(RM.GetString("The Period named") & " '" & NewPeriodName & "' already exists." & vbNewLine & vbNewLine &
                          RM.GetString("Enter a new name for the Period."), RM.GetString("Enter New Period Name"), NewPeriodName)
            If NewPeriodName = "" Then Exit Sub
        Loop
        'Create new Period object
        Try
            Dim np As clsPeriods
            ' The first period is built from the group's purchase data: its start date, weight and
            ' head count come from the purchase.
            If CurrentCG.Periods.Count <= 0 Then
                np = New clsPeriods(NewPeriodName, Today)
                np.PeriodID = -1
                np.GroupID = CurrentCG.GroupID
                np.GroupName = CurrentCG.GroupName
                np.GroupArrivalDate = CurrentCG.GroupArrivalDate
                np.PeriodStartDate = CurrentCG.PurchaseDate
                np.PurchaseInAgeDays = CurrentCG.PurchaseInAgeDays
                np.PeriodInWeight = CurrentCG.PurchaseInWeight
                np.PeriodStartNumAnimals = CurrentCG.NumAnimalsPurchased
            Else
                Do Until CurrentCG.Periods.FindIndex(Function(p) p.PeriodName = NewPeriodName) < 0
                    NewPeriodName = InputBox("'" & NewPeriodName & "' " & RM.GetString("is already used.") & vbNewLine & vbNewLine &
                                             RM.GetString("Please enter a new name for the new Period."), RM.GetString("Enter New Period Name"), NewPeriodName)
                    If NewPeriodName = "" Then fpsSimulation.Focus() : Exit Sub
                Loop
                Dim LastPeriod As clsPeriods = CurrentCG.Periods.Last
                ' A later period is copied from the last one. It starts the day after the last
                ' period's end date and opens with that period's out weight and end head count,
                ' with its notes and closed state cleared. For example, if the last period ends on
                ' day 90, the new one starts on day 91.
                np = New clsPeriods(CurrentCG.Periods.Last, NewPeriodName)
                np.PeriodID = -1
                np.PeriodStartDate = DateAdd(DateInterval.Day, 1, LastPeriod.PeriodEndDate)
                np.Notes = ""
                np.PeriodClosed = False
                np.PeriodClosedDate = #1/1/1900#
                np.ProgramMode = My.Settings.ProgramMode
                np.PeriodInWeight = LastPeriod.PeriodOutWeight
                np.PeriodStartNumAnimals = LastPeriod.PeriodEndNumAnimals
            End If
            ' The period is only saved and added when at least one environmental template exists
            ' and one is selected. Otherwise, the name prompt completes but nothing is created.
            If Env_Templates.Count > 0 And cboEnvironment.SelectedIndex >= 0 And cboEnvironment.SelectedIndex < Env_Templates.Count Then
                CurEnv_Template = Env_Templates.Item(cboEnvironment.SelectedIndex)
                'Set np Period up with Monthly Environmental information:
                Dim middleDay As Date = DateAdd(DateInterval.Day, (np.PeriodDays / 2), np.PeriodStartDate)
                np.ApplyMonthlyEnvTemplate(CurEnv_Template, middleDay)
                ' The period is added to the database before the in-memory list, then totals are
                ' recalculated and the form is redrawn.
                DBAddPeriod(np.PeriodName, np.PeriodStartDate, CurrentCG, np)
                CurrentCG.Periods.Add(np)
                CalculateAcctOrProj(CurrentCG)
                ReDrawForm()
            End If
        Catch ex As Exception
            MsgBox(ErrMsg(ex, "Error Creating Period in the Cattle Groups Form"), MsgBoxStyle.Critical, RM.GetString("Error"))
        End Try
    End Sub

    Private Sub TSSBDeletePeriod_ButtonClick(sender As Object, e As EventArgs) Handles TSSBDeletePeriod.ButtonClick
        If CurrentCG.Periods.Count <= 1 Then
            Dim Msg As String = RM.GetString("There must be at least one Period per Cattle Group, so you cannot delete the current Period.") & vbNewLine & vbNewLine & RM.GetString("Instead, either modify this Period, or create a new one before deleting this one.")
            MessageBox.Show(Msg, RM.GetString("Cannot Delete Last Period"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' A period is identified from the active cell. The cell must lie between PeriodRowsStart
        ' and PeriodRowsExpandedEnd and within the period columns. The name is read from row
        ' PeriodRowsStart of that column.
        Dim theactivecolumnindex As Integer = fpsvSimulation.ActiveColumnIndex
        Dim theactiverowindex As Integer = fpsvSimulation.ActiveRowIndex
        If theactiverowindex >= PeriodRowsStart And theactiverowindex <= PeriodRowsExpandedEnd _
        And theactivecolumnindex >= PeriodColsStart And theactivecolumnindex <= PeriodColsEnd Then
            Dim PeriodName As String = fpsvSimulation.Cells(PeriodRowsStart, theactivecolumnindex).Text
            Dim ItemChoice As DialogResult = MessageBox.Show("Are you sure you wish to delete the Period '" & PeriodName &
                                                             "' from Cattle Group '" & CurrentCG.GroupName & "'?.", "Confirm Period Deletion", MessageBoxButtons.YesNo,
                                                             MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If ItemChoice = vbNo Then Exit Sub
            'Delete Period from DB
            DBDeletePeriod(PeriodName, CurrentCG, CurrentCG.GetPeriod(PeriodName))

            'Remove Period from Cattle Group in memory and redraw the form:
            CurrentCG.DeletePeriod(PeriodName)
            CalculateAcctOrProj(CurrentCG)
            ReDrawForm()
        Else
            ' When the active cell is outside every period, nothing is deleted, and the user is
            ' pointed to the drop-down list instead.
            MessageBox.Show("You have clicked 'Delete Period' but your active cell is not located within a Period on the " &
                            "spreadsheet." & vbNewLine & vbNewLine &
                            "If you want to delete a Period, either click on a cell within the Period and try again, or select " &
                            "the Period from the drop down list provided by clicking the down arrow at the right of the 'Delete Period'" &
                            " button.", "No Period Selected for Deletion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
End Class
