Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Text.RegularExpressions
Imports System.Globalization

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies an edit in a period column to the matching period, saves it, optionally cascades it
    ''' to later periods or projections, and redraws the form.
    ''' </summary>
    Public Sub PeriodDataChanged(ChangedRow As Integer, ChangedCol As Integer)
        'Handles changes to period data on the spreadsheet

        Dim NewValue As Object
        Dim ValueinSystemUnits As Object
        Dim myField As String = fpsvCattleGroups.Rows(ChangedRow).Tag
        Dim TempVar As Object
        Dim PeriodName As String
        Dim PeriodStartDate As Date
        Dim PeriodID As Long

        ' Rows without a Tag are not editable. The handler returns before touching the period
        ' object or the database.
        If String.IsNullOrEmpty(myField) Then
            MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & vbCrLf & vbCrLf _
                            & RM.GetString("Any changes will be discarded."), RM.GetString("Cell Not Editable"),
                                MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return
        End If

        'Come here if this was an editable cell

        'NOTE: For period parameters, fields are indexed as ChangedCol - 1
        'because the 0th row is the Period name, the zeroth period period
        'in a cattle group is stored the zeroth position of that period's
        'cattle group's period class, etc.

        PeriodName = CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodName
        ' The period index is the column offset from PeriodColsStart. For example, with
        ' PeriodColsStart = 1, an edit in column 3 goes to Periods(2).
        PeriodStartDate = CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodStartDate
        PeriodID = CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodID

        'cell's value, in display units
        NewValue = fpsvCattleGroups.Cells(ChangedRow, ChangedCol).Value

        'Special handling code for special and/or combo types
        Select Case myField
            ' The combo shows translated text. GetEnglishItem maps it back so the stored value
            ' does not depend on the display language, and a text it cannot map returns Nothing
            ' and stops the edit.
            Case "PeriodCoatCondition"
                'Use English
                NewValue = GetEnglishItem(comboCoatCondCT, CStr(NewValue))
            Case Else
                'Do nothing
        End Select
        If IsNothing(NewValue) Then
            Exit Sub
        End If

        ' The value is converted from display units to system units. When conversion returns
        ' Nothing, neither the object nor the database is changed.
        ValueinSystemUnits = ConvertValue(myField, 2, NewValue)

        'Return immediatly if conversion returned nothing
        If IsNothing(ValueinSystemUnits) Then Exit Sub

        'update the period object's property
        TempVar = CallByName(CurrentCG.Periods(ChangedCol - PeriodColsStart), myField, CallType.Set, ValueinSystemUnits)

        'Update the database
        DBEditPeriod(PeriodName, PeriodStartDate, myField, ValueinSystemUnits, PeriodID)

        'If we are in projection mode and cascade-updating, update
        Select Case myField
            Case "PeriodRecipeName"
                Dim RList As List(Of clsRecipe) = FillRecipes(0, CStr(ValueinSystemUnits), "GetOneRecipe", DBSortOrder.NameAscending)
                If RList.Count > 0 Then
                    Dim Recipe As clsRecipe = RList.First
                    CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodRecipe = Recipe

                    ' Projections are recalculated only in Projection mode with cascading checked.
                    ' DBUpdateCattleGroup then saves every period of the group, not just the
                    ' edited one.
                    If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" Then
                        CurrentCG.CascadeUpdateProjections(PeriodName)
                        'AUTO_TRANSACT ON for cascade-update CandR update
                        DBUpdateCattleGroup(CurrentCG, True)
                    End If
                Else
                    ' When no recipe matches the name, this exits without redrawing. The property
                    ' and the database already hold the new recipe name at this point.
                    Exit Sub
                End If
            Case "PeriodStartDate"
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    'Cascade-update start dates to following periods
                    CurrentCG.CascadeUpdatePeriodStartDate(PeriodName, CDate(ValueinSystemUnits))
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case "PeriodStartNumAnimals"
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    'Cascade update the start num animals for the following periods and update the display
                    CurrentCG.CascadeUpdatePeriodStartNumAnimals(PeriodName, CLng(ValueinSystemUnits))
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case "PeriodDays" 'Also handles cascade updating to adaptation day column
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodDays(My.Settings.ProgramMode, PeriodName, CInt(ValueinSystemUnits))
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case "PeriodInWeight"
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodInWeight(My.Settings.ProgramMode, PeriodName, CSng(ValueinSystemUnits))
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case "PeriodDeathLossPerc"
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodDeathLossPerc(PeriodName, CSng(ValueinSystemUnits))
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case "PeriodInputtedADG"
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodInputtedADG(PeriodName, CSng(ValueinSystemUnits))
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case "PeriodBCS9"
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" Then
                    CurrentCG.CascadeUpdateProjections(PeriodName)
                    'AUTO_TRANSACT ON for cascade-update CandR update
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case "PeriodManualDMIAdj"
                ' A manual DMI adjustment changes projections only when DMI adjustment is on and
                ' the intake bias auto-adjust is off.
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" _
                        And CurrentCG.AdjustDMI And CurrentCG.JALNENEXIntakeBiasAdjust = False Then
                    CurrentCG.CascadeUpdateProjections(PeriodName)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case "PeriodManualEnvAdj"
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" _
                        And CurrentCG.AdjustMaintenance And CurrentCG.AutoAdjustMaint = 0 Then
                    CurrentCG.CascadeUpdateProjections(PeriodName)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case "PeriodClosed"
                ' The text follows the current culture's short date format, because
                ' ToString(InvariantCulture) on a string leaves it as it is. The closed date is
                ' set to today both when closing and when reopening a period.
                Dim Today As String = Now.ToShortDateString.ToString(CultureInfo.InvariantCulture)

                'update the value in the current cattle group
                CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodClosedDate = Today

                'update the value in the database as well
                DBEditPeriod(PeriodName, PeriodStartDate, "PeriodClosedDate", Today, PeriodID)

                'Run the locking/unlocking subs
                If ValueinSystemUnits = True Then
                    LockPeriod(ChangedCol)
                    LockPeriodEnv(ChangedCol)
                Else
                    'not ready to unlock unconditionally yet
                    UnLockPeriod(ChangedCol)
                    UnLockPeriodEnv(ChangedCol)
                End If

                'It is important that the code delete the projection data for
                'all cells in the projection rows, including this one, and resets
                'backgroundcolor for all cells in the projection rows following this one.
                'Moving the DrawCGSheet outside the event handler accomplishes that.
                'DrawCGSheet will re-create projection data in a new class, too, as well as
                '/refresh the dialboxes, provided blnSetupAnimalDialboxes is set to true.
                Exit Sub

            Case "PeriodTemperature"
                ' VB evaluates And before Or. The inner test is therefore (AdjustDMI with
                ' AutoAdjustDMIEnv) or (AdjustMaintenance with AutoAdjustMaint), and temperature
                ' cascades when either one holds.
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" _
                        And (CurrentCG.AdjustDMI = True And (CurrentCG.AutoAdjustDMIEnv = True) _
                        Or (CurrentCG.AdjustMaintenance = True And CurrentCG.AutoAdjustMaint = True)) Then
                    CurrentCG.CascadeUpdateProjections(PeriodName)
                    'AUTO_TRANSACT ON for cascade-update CandR update
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            ' Wind speed, coat condition and hair depth cascade only through maintenance
            ' auto-adjustment.
            Case "PeriodWindSpeed", "PeriodCoatCondition", "PeriodHairDepth"
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" _
                        And (CurrentCG.AdjustMaintenance = True And CurrentCG.AutoAdjustMaint = True) Then
                    CurrentCG.CascadeUpdateProjections(PeriodName)
                    'AUTO_TRANSACT ON for cascade-update CandR update
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            ' Mud depth cascades only through DMI environmental auto-adjustment.
            Case "PeriodMudDepth"
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" _
                        And (CurrentCG.AdjustDMI = True And (CurrentCG.AutoAdjustDMIEnv = True)) Then
                    CurrentCG.CascadeUpdateProjections(PeriodName)
                    'AUTO_TRANSACT ON for cascade-update CandR update
                    DBUpdateCattleGroup(CurrentCG, True)
                End If
            Case Else
                'do nothing
        End Select

        'Redraw the form if an event has changed a value or damaged something else
        If (myField = "PeriodTemperature" Or myField = "PeriodWindSpeed" Or myField = "PeriodCoatCondition" _
                Or myField = "PeriodHairDepth" Or myField = "PeriodMudDepth") _
                And ((CurrentCG.AdjustDMI = False And CurrentCG.AdjustMaintenance = False) _
                Or (CurrentCG.AutoAdjustDMIEnv = 0 And CurrentCG.AutoAdjustMaint = 0)) Then
            'No big changes made, don't redraw form
            Exit Sub
        End If

        ' Every field reaches this redraw except the environmental ones. Those skip it when
        ' neither DMI nor maintenance adjustment is on, or when both auto-adjust flags are off.
        ReDrawForm()

    End Sub

    ''' <summary>
    ''' Applies an edit in the group totals rows to CurrentCG and saves it. The field name comes
    ''' from the cell Tag here, not from the row Tag as in PeriodDataChanged.
    ''' </summary>
    Public Sub GroupTotalsDataChanged(ChangedRow As Integer, ChangedCol As Integer)
        Dim NewValue As Object
        Dim ValueinSystemUnits As Object
        Dim myField As String = fpsvCattleGroups.Cells(ChangedRow, ChangedCol).Tag
        Dim TempVar As Object
        Dim GroupName As String
        Dim ArrivalDate As Date
        Dim GroupID As Long

        If String.IsNullOrEmpty(myField) Then
            MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & vbCrLf & vbCrLf _
                            & RM.GetString("Any changes will be discarded."), RM.GetString("Cell Not Editable"),
                                MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        'Come here if this was an editable cell

        'NOTE: For period parameters, fields are indexed as ChangedCol - 1
        'because the 0th row is the Period name, the zeroth period period
        'in a cattle group is stored the zeroth position of that period's
        'cattle group's period class, etc.

        GroupName = CurrentCG.GroupName
        ArrivalDate = CurrentCG.GroupArrivalDate
        GroupID = CurrentCG.GroupID

        'cell's value, in display units
        NewValue = fpsvCattleGroups.Cells(ChangedRow, ChangedCol).Value

        ValueinSystemUnits = ConvertValue(myField, 2, NewValue)

        'Return immediatly if conversion returned nothing
        If IsNothing(ValueinSystemUnits) Then Exit Sub

        'update the period object's property
        TempVar = CallByName(CurrentCG, myField, CallType.Set, ValueinSystemUnits)

        'Update the database
        DBEditCattleGroups(GroupName, ArrivalDate, myField, ValueinSystemUnits)

        'Handle additional special steps for the Arrival
        'date field of the Group totals
        If myField = "GroupName" Then
            'Update the group totals row 1
            fpsvCattleGroups.Cells(GroupTotalsRowsStart, 1).Text = CStr(NewValue)

            'Now, update the group names in all the periods
            CurrentCG.UpdateGroupNameInPeriods(CStr(NewValue))

            'DBUpdateCattleGroup updates all periods in a cattle group
            DBUpdateCattleGroup(CurrentCG, True)

            'Refresh the combo box
            PopulateCattleGroupCombo(comboCattleGroup, GroupID)
            ' A rename needs no full redraw. GroupID does not change with a rename, so it still
            ' identifies the group when the combo is refilled.
            Exit Sub
        ElseIf myField = "GroupArrivalDate" Then
            'then we're sure that ValueinSystemUnits is a date
            CurrentCG.Periods.First.PeriodStartDate = ValueinSystemUnits
            CurrentCG.UpdateGroupArrivalDateInPeriods(CStr(NewValue))

            'Cascade change through projection
            CurrentCG.CascadeUpdatePeriodStartDate(CurrentCG.Periods.First.PeriodName, ValueinSystemUnits)

            'DBUpdateCattleGroup updates all periods in a cattle group
            DBUpdateCattleGroup(CurrentCG, True)

            'Refresh the combo box
            PopulateCattleGroupCombo(comboCattleGroup, GroupID)

            ReDrawForm()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The sheet layout is set up once here, before the first fill. Later refreshes call ReDrawForm
    ''' alone.
    ''' </summary>
    Public Sub DrawForm()
        fpsCattleGroups.SuspendLayout()

        SetupFpSpread()
        ReDrawForm()

        fpsCattleGroups.ResumeLayout()
    End Sub

    ''' <summary>
    ''' The order matters. Old highlights are cleared using the previous group's values, every block
    ''' is erased and refilled, and only then is the new group highlighted, so the fresh cells get
    ''' the color.
    ''' </summary>
    Public Sub ReDrawForm()
        Me.Cursor = Cursors.WaitCursor

        fpsCattleGroups.SuspendLayout()

        'Return highlight color on the previous group and period (if any) to normal
        UnHighlightCattleGroup(PreviousCGCol)
        ' UnHighlightPeriodNames ignores its argument and reads PreviousCG.Periods.Count, so
        ' PreviousCG must be set before any redraw.
        UnHighlightPeriodNames(PreviousPeriodsCount)

        'erase all columns
        EraseGroupColumns()
        EraseEconomicsColumns()
        ErasePeriodColumns()
        EraseGroupTotalsColumns()
        EraseDesiredWeightColumns()

        'Redraw all columns
        PopulateCattleGroupRows()
        PopulateEconomicsRows()
        PopulatePeriodRows()
        PopulateGroupTotalsRows(CurrentCG)
        PopulateDesiredWeightRows()

        'highlight the new CG column and the period name row
        HighlightCattleGroup(CurrentCGCol)
        HighlightPeriodNames(CurrentPeriodsCount)

        'clear and redraw graph if report is present and graphed
        ReDrawActiveSheetIfReport(fpsCattleGroups.ActiveSheet.Tag)

        ' This autosizes enough columns for whichever is wider, periods or groups. For example, 5
        ' periods and 8 groups size 9 columns.
        AutoSizeAllColumnsInFPSheet(fpsCattleGroups, 0, 1, Math.Max(CurrentCG.Periods.Count,
                                                                    CattleGroups.Count) + 1)
        ' Other tabs are marked stale because this redraw may have changed data they show.
        SetAllTabsNeedsReDraw(True)
        SetRelatedFormsRefreshStatus()
        NeedsReDrawCattleGroups = False

        fpsCattleGroups.ResumeLayout()
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub ReDrawPeriods()
        fpsCattleGroups.SuspendLayout()

        'Return highlight color on the previous group and period (if any) to normal
        UnHighlightPeriodNames(PreviousPeriodsCount)

        'erase period columns
        ErasePeriodColumns()

        'Redraw all columns
        PopulatePeriodRows()

        'highlight the new the period name row
        HighlightPeriodNames(CurrentPeriodsCount)

        AutoSizeAllColumnsInFPSheet(fpsCattleGroups, 0, 1, Math.Max(CurrentCG.Periods.Count,
                                                                    CattleGroups.Count) + 1)

        fpsCattleGroups.ResumeLayout()
    End Sub

    Public Sub ReDrawGroupTotals()
        fpsCattleGroups.SuspendLayout()

        PopulateGroupTotalsRows(CurrentCG)
        AutoSizeAllColumnsInFPSheet(fpsCattleGroups, 0, 1, Math.Max(CurrentCG.Periods.Count,
                                                                    CattleGroups.Count) + 1)
        fpsCattleGroups.ResumeLayout()
    End Sub

    Public Sub ReDrawDesiredWeight()
        fpsCattleGroups.SuspendLayout()

        PopulateDesiredWeightRows()
        AutoSizeAllColumnsInFPSheet(fpsCattleGroups, 0, 1, Math.Max(CurrentCG.Periods.Count,
                                                                    CattleGroups.Count) + 1)
        fpsCattleGroups.ResumeLayout()
    End Sub

    Public Sub HighlightCattleGroup(ColNum As Integer)
        fpsCattleGroups.SuspendLayout()

        'highlight the new CG column
        Dim Counter As Integer
        ' The column is found from CurrentCG's GroupID, and ColNum is not used. When CurrentCG is
        ' not in CattleGroups, nothing is highlighted.
        Dim iGroupIndex As Integer = CattleGroups.FindIndex(Function(x) x.GroupID = CurrentCG.GroupID)
        If iGroupIndex >= 0 Then
            For Counter = CattleGroupRowsStart To CattleGroupRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, iGroupIndex + CGColsStart).BackColor = CellHighlightBackColor
            Next
            For Counter = EconomicsRowsStart To EconomicsRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, iGroupIndex + CGColsStart).BackColor = CellHighlightBackColor
            Next
            For Counter = ProjectionSwitchesRowsStart To ProjectionSwitchesRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, iGroupIndex + CGColsStart).BackColor = CellHighlightBackColor
            Next
            For Counter = GroupTotalsRowsStart To GroupTotalsRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, iGroupIndex + CGColsStart).BackColor = CellHighlightBackColor
            Next
            For Counter = DesiredWeightRowsStart To DesiredWeightRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, iGroupIndex + CGColsStart).BackColor = CellHighlightBackColor
            Next
        End If

        fpsCattleGroups.ResumeLayout()
    End Sub

    Public Sub UnHighlightCattleGroup(ColNum As Integer)
        fpsCattleGroups.SuspendLayout()

        'return the highlight color to normal in the OLD CG column
        Dim Counter As Integer
        Dim colcounter As Integer

        ' Every group column is reset, plus two beyond the last group, so any stale highlight is
        ' cleared whatever ColNum holds. For example, with 3 groups starting at column 1, columns
        ' 1 to 5 are reset.
        For colcounter = CGColsStart To CGColsStart + CattleGroups.Count + 1
            For Counter = CattleGroupRowsStart To CattleGroupRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, colcounter).ResetBackColor()
            Next
            For Counter = EconomicsRowsStart To EconomicsRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, colcounter).ResetBackColor()
            Next
            For Counter = ProjectionSwitchesRowsStart To ProjectionSwitchesRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, colcounter).ResetBackColor()
            Next
            For Counter = GroupTotalsRowsStart To GroupTotalsRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, colcounter).ResetBackColor()
            Next
            For Counter = DesiredWeightRowsStart To DesiredWeightRowsExpandedEnd
                fpsvCattleGroups.Cells(Counter, colcounter).ResetBackColor()
            Next
        Next

        fpsCattleGroups.ResumeLayout()
    End Sub

    Public Sub HighlightPeriodNames(PeriodColumnCount As Integer)
        fpsCattleGroups.SuspendLayout()

        Dim Counter As Integer

        ' One cell in the period-name row is colored for each period of CurrentCG.
        For Counter = PeriodColsStart To PeriodColsStart + (CurrentCG.Periods.Count - 1)
            fpsvCattleGroups.Cells(PeriodRowsStart, Counter).BackColor = CellHighlightBackColor
        Next

        fpsCattleGroups.ResumeLayout()
    End Sub

    Public Sub UnHighlightPeriodNames(PeriodColumnCount As Integer)
        fpsCattleGroups.SuspendLayout()

        Dim Counter As Integer

        ' The reset runs to PreviousCG.Periods.Count inclusive, one column past the last period of
        ' the previous group.
        For Counter = PeriodColsStart To PeriodColsStart + PreviousCG.Periods.Count
            fpsvCattleGroups.Cells(PeriodRowsStart, Counter).ResetBackColor()
        Next

        fpsCattleGroups.ResumeLayout()
    End Sub

    Private Sub FillGroupsSplitButtonDropDown(sender As Object, e As EventArgs) _
            Handles TSSBRenameGroup.DropDownOpening, TSSBDeleteGroup.DropDownOpening, TSSBCopyGroup.DropDownOpening, TSSBCutGroup.DropDownOpening, TSSBDesiredOutWeight.DropDownOpening
        ' sender is late bound, so this one handler serves all four split buttons and rebuilds
        ' their lists each time they open.
        sender.DropDownItems.Clear()

        For Each CG In CattleGroups
            ' This "name -- arrival date" text is what ParseCattleGroupNameAndArrivalDate receives
            ' when an item is clicked, so the two must stay in step.
            sender.DropDownItems.Add(CG.GroupName & " -- " & CG.GroupArrivalDate)
        Next

    End Sub

    Private Sub TSSBCopyGroup_ButtonClick(sender As Object, e As EventArgs) Handles TSSBCopyGroup.ButtonClick
        Dim iColIndex As Integer = fpsvCattleGroups.ActiveColumnIndex
        Dim iRowIndex As Integer = fpsvCattleGroups.ActiveRowIndex

        'If the user clicks on a cell within a group, copy that group
        If iRowIndex >= CattleGroupRowsStart And iRowIndex <= CattleGroupRowsExpandedEnd And iColIndex >= CGColsStart And iColIndex <= CGColsEnd Then
            ' The column offset is used as the list index, which assumes groups are drawn in
            ' CattleGroups order starting at CGColsStart.
            CopiedCG = CattleGroups(iColIndex - CGColsStart)
            TSBPasteGroup.Enabled = True
        Else
            MessageBox.Show("You have clicked 'Copy Group' but your active cell is not located within a Group on the spreadsheet." & vbCrLf & vbCrLf _
                            & "If you want to Copy a Group, either click on a cell within a Group and try again, or " _
                            & "select the Group from the drop down list provided by clicking the down arrow at the right of the 'Copy Group' button.", "No Group Selected for Copying", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub TSSBCopyGroup_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBCopyGroup.DropDownItemClicked
        Dim myDesc As String = e.ClickedItem.Text
        Dim myGroupName As String = ""
        Dim myArrivalDate As Date = #01/01/1900#

        If ParseCattleGroupNameAndArrivalDate(e.ClickedItem.Text, myGroupName, myArrivalDate) Then
            CopiedCG = CattleGroups(GetGroupIndexInList(myGroupName, myArrivalDate, CattleGroups))
            TSBPasteGroup.Enabled = True
        Else
            MessageBox.Show("The system could not locate the Group '" & e.ClickedItem.Text & "'." & vbCrLf & vbCrLf _
                            & "No Group will be copied.", "Group Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

End Class
