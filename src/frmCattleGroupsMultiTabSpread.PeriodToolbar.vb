' Toolbar handlers create, delete, rename, cut, copy and paste the periods of the current cattle
' group, and a spreadsheet change handler routes each edited cell to its section's update routine.
' Each period action finds its target either from the text of a split button's dropdown item or
' from the period name in the header row of the active cell's column. It then updates the database
' and CurrentCG.Periods, recalculates and redraws the form. Cut and copy both store the period in
' CopiedPeriod and enable Paste, which builds a new period from it. Profit projection edits set
' the property named by the cell's Tag and keep the value in application settings.
Imports System.Runtime.InteropServices
Imports System.Text
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    Private Sub FillPeriodsSplitButtonDropDown(sender As Object, e As EventArgs) _
        Handles TSSBCutPeriod.DropDownOpening, TSSBRenamePeriod.DropDownOpening, TSSBDeletePeriod.DropDownOpening, TSSBCopyPeriod.DropDownOpening
        ' The list is rebuilt from CurrentCG.Periods each time a dropdown opens, in list order, so
        ' it reflects any rename, delete or paste made since it last opened. Each item's text is a
        ' period name, and the DropDownItemClicked handlers look the period up by that text.
        sender.DropDownItems.Clear()
        For Each Period In CurrentCG.Periods
            sender.DropDownItems.Add(Period.PeriodName)
        Next
    End Sub

    Private Sub TSBCreatePeriod_Click(
        sender As Object, e As EventArgs) Handles TSBCreatePeriod.Click

        ' This is only the default shown in the box. InputBox returns an empty string both on
        ' Cancel and on an emptied box, so both end the command below.
        Dim NewPeriodName As String = "New Period"
        NewPeriodName = InputBox(
            RM.GetString("Please enter a  name for the new Period."),
            RM.GetString("Enter New Period Name"),
            NewPeriodName)

        If NewPeriodName = "" Then
            fpsCattleGroups.Focus()
            Exit Sub
        End If

        Try
            Dim NewPeriod As clsPeriods
            Dim PreviousPeriod As clsPeriods

            ' With no periods yet, the first period is seeded from the group's purchase data: it
            ' starts on the purchase date with the purchased animal count and weight.
            If CurrentCG.Periods.Count <= 0 Then
                NewPeriod = New clsPeriods(NewPeriodName, Today)
                NewPeriod.PeriodID = CType(-1, Int64)
                NewPeriod.GroupID = CurrentCG.GroupID
                NewPeriod.GroupName = CurrentCG.GroupName
                NewPeriod.GroupArrivalDate = CurrentCG.GroupArrivalDate
                NewPeriod.PeriodStartDate = CurrentCG.PurchaseDate
                NewPeriod.PurchaseInAgeDays = CurrentCG.PurchaseInAgeDays
                NewPeriod.PeriodInWeight = CurrentCG.PurchaseInWeight
                NewPeriod.PeriodStartNumAnimals = CurrentCG.NumAnimalsPurchased
            Else
                ' The name check runs only when periods exist, because an empty list can't hold a
                ' clash. It re-prompts until the name is unused or the user cancels, so a
                ' duplicate name never reaches the list by this route.
                While CurrentCG.Periods.FindIndex(Function(p) p.PeriodName = NewPeriodName) >= 0
                    NewPeriodName =
                        InputBox("'" & NewPeriodName & "' " & RM.GetString("is already used.") & "" & vbNewLine & vbNewLine &
                               RM.GetString("Please enter a  name for the new Period."),
                               RM.GetString("Enter New Period Name"),
                               NewPeriodName)
                    If NewPeriodName = "" Then
                        fpsCattleGroups.Focus()
                        Exit Sub
                    End If
                End While
                PreviousPeriod = CurrentCG.Periods.Last
                ' The new period is built from the last period in list order and then has its
                ' dates, notes, closed state and opening figures reset. Every other value stays as
                ' copied.
                NewPeriod = New clsPeriods(CurrentCG.Periods.Last, NewPeriodName)
                NewPeriod.PeriodID = CType(-1, Int64)
                ' The new period starts the day after the previous one ends. For example, a
                ' previous end of 31 March gives a start of 1 April.
                NewPeriod.PeriodStartDate = DateAdd(DateInterval.Day, 1, PreviousPeriod.PeriodEndDate)
                NewPeriod.Notes = ""
                NewPeriod.PeriodClosed = False
                NewPeriod.PeriodClosedDate = New DateTime(1900, 1, 1, 0, 0, 0)
                NewPeriod.ProgramMode = My.Settings.ProgramMode
                ' The animals and weight carry over, so the previous period's out weight and end
                ' count become this period's opening values.
                NewPeriod.PeriodInWeight = PreviousPeriod.PeriodOutWeight
                NewPeriod.PeriodStartNumAnimals = PreviousPeriod.PeriodEndNumAnimals
            End If
            ' The selected index must be a valid position in Env_Templates before Item is read.
            ' The period is saved and added to the group only inside this block.
            If Env_Templates.Count > 0 And cboEnvironment.SelectedIndex >= 0 And cboEnvironment.SelectedIndex < Env_Templates.Count Then
                CurEnv_Template = Env_Templates.Item(cboEnvironment.SelectedIndex)

                ' The template is applied at the midpoint of the period. For example, a start of 1
                ' April with PeriodDays 30 gives 30 / 2 = 15 days later, which is 16 April.
                Dim VisitDate As Date = DateAdd(DateInterval.Day, CDbl(NewPeriod.PeriodDays / 2), NewPeriod.PeriodStartDate)
                NewPeriod.ApplyMonthlyEnvTemplate(CurEnv_Template, VisitDate)
                ' The period is written to the database before it is added to CurrentCG.Periods,
                ' and recalculation and redraw follow once both hold it.
                DBAddPeriod(NewPeriod.PeriodName, NewPeriod.PeriodStartDate, CurrentCG, NewPeriod)
                CurrentCG.Periods.Add(NewPeriod)
            End If
            CalculateAcctOrProj(CurrentCG)
            Call ReDrawForm()
        Catch ex As Exception
            MsgBox(ErrMsg(ex, "Error Creating Period in the Cattle Groups Form"), MsgBoxStyle.Critical, RM.GetString("Error"))
        End Try
    End Sub

    Private Sub TSSBDeletePeriod_ButtonClick(sender As Object, e As EventArgs) Handles TSSBDeletePeriod.ButtonClick
        Dim msg As String
        Dim ActiveCol As Integer
        Dim ActiveRow As Integer
        Dim PeriodName As String
        ' A group must keep at least one period, so deletion is refused while only one remains.
        If Not CurrentCG.Periods.Count > 1 Then
            msg = RM.GetString("There must be at least one Period per Cattle Group, so you cannot delete the current Period.") _
                & vbNewLine & vbNewLine &
                RM.GetString("Instead, either modify this Period, or create a new one before deleting this one.")
            MessageBox.Show(msg, RM.GetString("Cannot Delete Last Period"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ActiveCol = fpsvCattleGroups.ActiveColumnIndex
            ActiveRow = fpsvCattleGroups.ActiveRowIndex
            If ActiveRow >= PeriodRowsStart And ActiveRow <= PeriodRowsExpandedEnd And
                    ActiveCol >= PeriodColsStart And ActiveCol <= PeriodColsEnd Then
                PeriodName = fpsvCattleGroups.Cells(PeriodRowsStart, ActiveCol).Text
                ' Button2 (No) is the default, so pressing Enter does not delete.
                If MessageBox.Show("Are you sure you wish to delete the Period '" & PeriodName & "' from Cattle Group '" & CurrentCG.GroupName & "'?.",
                           "Confirm Period Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                ' GetPeriod runs here, before DeletePeriod removes the period from the group,
                ' because the period could not be found by name after that.
                DBDeletePeriod(PeriodName, CurrentCG, CurrentCG.GetPeriod(PeriodName))
                CurrentCG.DeletePeriod(PeriodName)
                CalculateAcctOrProj(CurrentCG)
                Call ReDrawForm()
            Else
                msg = "You have clicked 'Delete Period' but your active cell is not located within a Period on the spreadsheet." & vbNewLine & vbNewLine & _
                    "If you want to delete a Period, either click on a cell within the Period and try again, or select the Period from the drop down list provided by clicking the down arrow at the right of the 'Delete Period' button."

                MessageBox.Show(msg, "No Period Selected for Deletion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub TSSBRenamePeriod_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBRenamePeriod.DropDownItemClicked
        Dim OldPeriodName As String = e.ClickedItem.Text
        Dim NewPeriodName As String = ""
        Dim OldPeriodStartDate As DateTime

        ' The dropdown is hidden first so it doesn't stay open over the input box.
        sender.DropDown.Hide()

        ' The box starts with the old name. Accepting it unchanged still runs the database edit
        ' and the in-memory rename with the same name.
        NewPeriodName = InputBox("Enter a new name for Period '" & OldPeriodName & "':",
                                 "Rename An Existing Period", OldPeriodName)

        If NewPeriodName = "" Then
            ' The user either entered nothing or clicked 'Cancel', so don't change anything.
            Exit Sub
        End If
        ' The period is read under the old name before RenamePeriod runs; its own PeriodID keys the
        ' stored row, so another group's period of the same name and start date is left alone.
        OldPeriodStartDate = CurrentCG.GetPeriod(OldPeriodName).PeriodStartDate
        DBEditPeriod(OldPeriodName, OldPeriodStartDate, "PeriodName", NewPeriodName, CurrentCG.GetPeriod(OldPeriodName).PeriodID)
        ' The in-memory rename follows the database edit, which has to find the period under its
        ' old name. Only the name changes, so the form is redrawn without a recalculation.
        CurrentCG.RenamePeriod(OldPeriodName, NewPeriodName)
        ReDrawForm()
    End Sub

    Private Sub TSSBRenamePeriod_ButtonClick(sender As Object, e As EventArgs) Handles TSSBRenamePeriod.ButtonClick
        Dim msg As String
        Dim ActiveCol As Integer
        Dim ActiveRow As Integer
        Dim OldPeriodName As String
        Dim NewPeriodName As String = ""
        Dim OldPeriodStartDate As Date

        ' This rename works like the dropdown version, except that the period comes from the
        ' header cell of the active column and must lie in the period block.
        ActiveCol = fpsvCattleGroups.ActiveColumnIndex
        ActiveRow = fpsvCattleGroups.ActiveRowIndex
        If ActiveRow >= PeriodRowsStart And ActiveRow <= PeriodRowsExpandedEnd And
                    ActiveCol >= PeriodColsStart And ActiveCol <= PeriodColsEnd Then
            OldPeriodName = fpsvCattleGroups.Cells(PeriodRowsStart, ActiveCol).Text
            NewPeriodName = InputBox("Enter a new name for Period '" & OldPeriodName & "':",
                                     "Rename An Existing Period", OldPeriodName)

            If NewPeriodName = "" Then
                ' The user either entered nothing or clicked 'Cancel', so don't change anything.
                Exit Sub
            End If
            ' The start date and PeriodID are read under the old name before RenamePeriod changes
            ' it, for the same reason as in the dropdown handler.
            OldPeriodStartDate = CurrentCG.GetPeriod(OldPeriodName).PeriodStartDate
            DBEditPeriod(OldPeriodName, OldPeriodStartDate, "PeriodName", NewPeriodName, CurrentCG.GetPeriod(OldPeriodName).PeriodID)
            CurrentCG.RenamePeriod(OldPeriodName, NewPeriodName)
            Call ReDrawForm()
        Else
            msg = "You have clicked 'Rename Period' but your active cell is not located within a Period on the spreadsheet." & vbNewLine & vbNewLine & _
                "If you want to rename a Period, either click on a cell within a Period and try again, or select the Period from the drop down list provided by clicking the down arrow at the right of the 'Rename Period' button."
            MessageBox.Show(msg, "No Period Selected for Renaming", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' This forwards to FillPeriodsSplitButtonDropDown, which already handles
    ''' TSSBCopyPeriod.DropDownOpening through its own Handles clause.
    ''' </summary>
    Private Sub TSSBCopyPeriod_DropDownOpening(sender As Object, e As EventArgs)
        FillPeriodsSplitButtonDropDown(sender, e)
    End Sub

    Private Sub TSSBCopyPeriod_ButtonClick(sender As Object, e As EventArgs) Handles TSSBCopyPeriod.ButtonClick
        Dim msg As String
        Dim ActiveCol As Integer
        Dim ActiveRow As Integer
        Dim PeriodName As String
        ActiveCol = fpsvCattleGroups.ActiveColumnIndex
        ActiveRow = fpsvCattleGroups.ActiveRowIndex
        If ActiveRow >= PeriodRowsStart And ActiveRow <= PeriodRowsExpandedEnd And
        ActiveCol >= PeriodColsStart And ActiveCol <= PeriodColsEnd Then
            PeriodName = fpsvCattleGroups.Cells(PeriodRowsStart, ActiveCol).Text
            ' Copying touches neither the database nor the group. It only sets CopiedPeriod, which
            ' Paste reads, and enables the Paste button.
            CopiedPeriod = CurrentCG.GetPeriod(PeriodName)
            TSBPastePeriod.Enabled = True
        Else
            msg = "You have clicked 'Copy Period' but your active cell is not located within a Period on the spreadsheet." & vbNewLine & vbNewLine & _
            "If you want to Copy a Period, either click on a cell within a Period and try again, or select the Period from the drop down list provided by clicking the down arrow at the right of the 'Copy Period' button."

            MessageBox.Show(msg, "No Period Selected for Copying", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub TSSBCopyPeriod_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBCopyPeriod.DropDownItemClicked
        Dim PeriodName As String = e.ClickedItem.Text
        ' A copy chosen from the dropdown does the same as the button, with the period picked by
        ' the clicked item's text.
        CopiedPeriod = CurrentCG.GetPeriod(PeriodName)
        TSBPastePeriod.Enabled = True
    End Sub

    Private Sub TSSBCutPeriod_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBCutPeriod.DropDownItemClicked
        Dim msg As String
        ' The dropdown closes before any message box, as it does in the rename handler.
        sender.DropDown.Hide()

        ' Cut removes the period, so it keeps the same one-period minimum as Delete.
        If Not CurrentCG.Periods.Count > 1 Then
            msg = RM.GetString("There must be at least one Period per Cattle Group, so you cannot delete the current Period.") _
                & vbNewLine & vbNewLine &
                RM.GetString("Instead, either modify this Period, or create a new one before deleting this one.")
            MessageBox.Show(msg, RM.GetString("Cannot Delete Last Period"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The period is captured before DeletePeriod removes it from the group, so Paste can
            ' rebuild it afterwards. It leaves the file too, as a cut group does.
            CopiedPeriod = CurrentCG.GetPeriod(e.ClickedItem.Text)
            ' The stored row is removed first, and then the in-memory period by name. CopiedPeriod
            ' keeps the object for Paste.
            DBDeletePeriod(CopiedPeriod.PeriodName, CurrentCG, CopiedPeriod)
            CurrentCG.DeletePeriod(e.ClickedItem.Text)
            TSBPastePeriod.Enabled = True
            CalculateAcctOrProj(CurrentCG)
            Call ReDrawForm()
        End If
    End Sub

    Private Sub TSSBCutPeriod_ButtonClick(sender As Object, e As EventArgs) Handles TSSBCutPeriod.ButtonClick
        Dim msg As String
        Dim ActiveCol As Integer
        Dim ActiveRow As Integer
        Dim PeriodName As String
        ' The button form of Cut works like Delete without the confirmation, and it keeps the
        ' removed period in CopiedPeriod.
        If Not CurrentCG.Periods.Count > 1 Then
            msg = RM.GetString("There must be at least one Period per Cattle Group, so you cannot delete the current Period.") _
                & vbNewLine & vbNewLine &
                RM.GetString("Instead, either modify this Period, or create a new one before deleting this one.")
            MessageBox.Show(msg, RM.GetString("Cannot Delete Last Period"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ActiveCol = fpsvCattleGroups.ActiveColumnIndex
            ActiveRow = fpsvCattleGroups.ActiveRowIndex
            If ActiveRow >= PeriodRowsStart And ActiveRow <= PeriodRowsExpandedEnd And
            ActiveCol >= PeriodColsStart And ActiveCol <= PeriodColsEnd Then
                PeriodName = fpsvCattleGroups.Cells(PeriodRowsStart, ActiveCol).Text
                CopiedPeriod = CurrentCG.GetPeriod(PeriodName)
                DBDeletePeriod(PeriodName, CurrentCG, CopiedPeriod)
                CurrentCG.DeletePeriod(PeriodName)
                TSBPastePeriod.Enabled = True
                CalculateAcctOrProj(CurrentCG)
                Call ReDrawForm()
            Else
                ' The same wording as the Delete Period button is shown here.
                msg = "You have clicked 'Delete Period' but your active cell is not located within a Period on the spreadsheet." & vbNewLine & vbNewLine & _
                    "If you want to delete a Period, either click on a cell within the Period and try again, or select the Period from the drop down list provided by clicking the down arrow at the right of the 'Delete Period' button."

                MessageBox.Show(msg, "No Period Selected for Deletion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub TSBPastePeriod_Click(sender As Object, e As EventArgs) Handles TSBPastePeriod.Click
        ' Paste starts from the copied name. After a cut from this same group the name is free
        ' again, so no prompt appears.
        Dim NewPeriodName As String = CopiedPeriod.PeriodName
        Dim NewPeriod As clsPeriods

        ' PeriodExists decides clashes here, whereas Create compares names with FindIndex. The
        ' loop repeats until the name is free or the user cancels.
        While CurrentCG.PeriodExists(NewPeriodName)  ' The period name is already used, so the new name must be different.
            NewPeriodName =
                        InputBox("A Period with name '" & NewPeriodName & "' already exists." & vbNewLine & vbNewLine & "Please enter a new Period Name: ", "Enter New Period Name", NewPeriodName)
            If NewPeriodName = "" Then
                ' The user clicked cancel so don't change anything
                fpsCattleGroups.Focus()
                Exit Sub
            End If
        End While
        ' A new clsPeriods is built from the copied one, so the same copy can be pasted more than
        ' once. It belongs to the group it is pasted into, whose keys saving the group writes.
        NewPeriod = New clsPeriods(CopiedPeriod, NewPeriodName)
        ' Only the group keys and arrival date are replaced. The start date and other figures stay
        ' as they were in the copied period.
        NewPeriod.GroupID = CurrentCG.GroupID
        NewPeriod.GroupName = CurrentCG.GroupName
        NewPeriod.GroupArrivalDate = CurrentCG.GroupArrivalDate
        ' The pasted period is appended to the end of the list, then recalculated and redrawn
        ' before it is written to the database.
        CurrentCG.Periods.Add(NewPeriod)
        CalculateAcctOrProj(CurrentCG)
        Call ReDrawForm()
        DBAddPeriod(NewPeriod.PeriodName, NewPeriod.PeriodStartDate, CurrentCG, NewPeriod)
    End Sub

    Private Sub fpsCattleGroups_Change(sender As Object, e As ChangeEventArgs) Handles fpsCattleGroups.Change
        Dim ChangedCol As Integer = e.Column
        Dim ChangedRow As Integer = e.Row
        Dim CurRow As Row, CurCol As Column, CurCell As Cell

        CurRow = fpsCattleGroups.ActiveSheet.ActiveRow
        CurCol = fpsCattleGroups.ActiveSheet.ActiveColumn
        CurCell = fpsCattleGroups.ActiveSheet.Cells(ChangedRow, ChangedCol)

        ' An invalid date stops all processing. The flag tells the CommandKey handler to discard
        ' the edit, so no recalculation runs on the bad value.
        If IsInvalidDate(CurRow, CurCol, CurCell) Then
            UndoLastCellEdit = True ' Indicates to the Spreadsheet.CommandKey event procedure that the last invalid change to a datetime value should be discarded after the annoying message is shown once.
            Exit Sub
        Else
            Me.Cursor = Cursors.WaitCursor

            ' Edits on the Profit Projections sheet go to their own handler and return early,
            ' skipping the group summary calculations and the tab redraw flags below.
            If fpsCattleGroups.ActiveSheet.SheetName = RM.GetString("Profit Projections") Then
                ProfitProjectionsDataChanged(ChangedRow, ChangedCol)
                Me.Cursor = Cursors.Default ' Force the return to Default mouse cursor since we're not calling the rest of this procedure which is normally where this happens.
                Exit Sub
            End If

            ' The edited cell is routed by the row block it falls in. The cattle group, projection
            ' switches and desired weight blocks all go to CattleGroupsDataChanged. A cell outside
            ' every block gets no section handler but still reaches the summary calculations.
            If ChangedRow >= CattleGroupRowsStart And ChangedRow <= CattleGroupRowsExpandedEnd And
                        ChangedCol >= CGColsStart And ChangedCol <= CGColsEnd Then
                CattleGroupsDataChanged(ChangedRow, ChangedCol)
            ElseIf ChangedRow >= EconomicsRowsStart And ChangedRow <= EconomicsRowsExpandedEnd And
                        ChangedCol >= CGColsStart And ChangedCol <= CGColsEnd Then
                EconomicsDataChanged(ChangedRow, ChangedCol)
            ElseIf ChangedRow >= ProjectionSwitchesRowsStart And ChangedRow <= ProjectionSwitchesRowsExpandedEnd And
                        ChangedCol >= CGColsStart And ChangedCol <= CGColsEnd Then
                CattleGroupsDataChanged(ChangedRow, ChangedCol)
            ElseIf ChangedRow >= PeriodRowsStart And ChangedRow <= PeriodEnvRowsExpandedEnd And
                        ChangedCol >= PeriodColsStart And ChangedCol <= PeriodColsEnd Then
                PeriodDataChanged(ChangedRow, ChangedCol)
            ElseIf ChangedRow >= GroupTotalsRowsStart And ChangedRow <= GroupTotalsRowsExpandedEnd And
                        ChangedCol >= CGColsStart And ChangedCol <= CGColsEnd Then
                GroupTotalsDataChanged(ChangedRow, ChangedCol)
            ElseIf ChangedRow >= DesiredWeightRowsStart And ChangedRow <= DesiredWeightRowsExpandedEnd And
                        ChangedCol >= CGColsStart And ChangedCol <= CGColsEnd Then
                CattleGroupsDataChanged(ChangedRow, ChangedCol)
            End If

            ' After a section update, the group takes the current program mode and redoes its
            ' summaries. Every tab is then flagged for redraw and related forms are told to
            ' refresh.
            CurrentCG.ProgramMode = My.Settings.ProgramMode
            CurrentCG.PerformSummaryCalcs()
            SetAllTabsNeedsReDraw(True)
            SetRelatedFormsRefreshStatus()
            ' Moving the active cell one row down matches the usual move after pressing Enter in a
            ' spreadsheet.
            fpsvCattleGroups.SetActiveCell(ChangedRow + 1, ChangedCol)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Handles the event fired when Profit Projection cell changes are made
    ''' </summary>
    ''' <param name="ChangedRow">The row of the cell that was just edited by the user</param>
    ''' <param name="ChangedCol">The column of the cell that was just edited by the user</param>
    Public Sub ProfitProjectionsDataChanged(ByVal ChangedRow As Integer, ByVal ChangedCol As Integer)
        ' The cell's Tag holds the name of the ProfitProjections property that the cell edits. An
        ' empty Tag marks a cell that has no property.
        Dim TaggedText As String = CStr(fpsvProfitProjection.Cells(ChangedRow, ChangedCol).Tag)
        Dim ConvertedValue, SetCallByNameResult As Object
        If String.IsNullOrEmpty(TaggedText) Then
            ' This should never happen because the cells are locked and disallow edits to them.  But if an edit should slip through, let the user know that the edit is disallowed.
            MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & vbNewLine & vbNewLine &
                RM.GetString("Any changes will be discarded."), RM.GetString("Cell Not Editable"), MessageBoxButtons.OK,
                MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        Else
            Dim NewValue As Object = fpsvProfitProjection.Cells(ChangedRow, ChangedCol).Value
            ' When ConvertValue returns Nothing, the handler leaves without setting the property,
            ' saving settings or rebuilding the sheet.
            ConvertedValue = ConvertValue(TaggedText, 2, NewValue)
            If IsNothing(ConvertedValue) Then Exit Sub
            ' CallByName sets the property named by the Tag. Its result is not used afterward.
            SetCallByNameResult = CallByName(ProfitProjections, TaggedText, CallType.Set, ConvertedValue)
            ' Each listed property is also mirrored into My.Settings so it is kept between
            ' sessions. A tag not listed here is set on ProfitProjections but not saved to
            ' settings.
            Select Case TaggedText
                Case "KeyIngredProFeedID"
                    Try
                        My.Settings.ProfitProjKeyIngredProFeedID = CStr(NewValue)
                        Dim ProFeedIDindex As Integer = -1
                        ' GroupProFeedIDs and GroupFLFeedIDs are read as parallel lists. For
                        ' example, if the chosen ID sits at index 1 of the first list,
                        ' GroupFLFeedIDs(1) becomes the key ingredient's FL feed ID. If the ID
                        ' isn't found, only the ProFeed ID setting changes.
                        ProFeedIDindex = CurrentCG.GroupProFeedIDs.FindIndex(Function(fid) fid = CStr(NewValue))
                        If ProFeedIDindex >= 0 Then
                            ProfitProjections.KeyIngredFLFeedID = CurrentCG.GroupFLFeedIDs(ProFeedIDindex)
                            My.Settings.ProfitProjKeyIngredFLFeedID = ProfitProjections.KeyIngredFLFeedID
                            ' First throws on an empty result, which the Catch below reports to
                            ' the user as a failed key ingredient selection.
                            Dim KeyIngredFeed As clsFeed = FillFeeds(ProfitProjections.KeyIngredFLFeedID, "", "", "", "", 0, "", "GetOneFeed", DBSortOrder.None).First
                            ProfitProjections.KeyIngred = KeyIngredFeed
                        End If
                    Catch ex As Exception
                        MessageBox.Show(RM.GetString("An error occurred when selecting a Key Ingredient for Profit Projections.") & vbNewLine & vbNewLine &
                            RM.GetString("The exception was:") & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine &
                            RM.GetString("Please try again."), RM.GetString("Error Selecting Key Ingredient"), MessageBoxButtons.OK, MessageBoxIcon.Warning,
                            MessageBoxDefaultButton.Button1)
                    End Try
                Case "ProfitProjName"
                    My.Settings.ProfitProjName = CType(ConvertedValue, String)
                Case "ProfitProjDate"
                    My.Settings.ProfitProjDate = CType(ConvertedValue, Date)
                Case "ProfitProjNotes"
                    My.Settings.ProfitProjNotes = CType(ConvertedValue, String)
                Case "KeyIngredPriceMedian"
                    My.Settings.ProfitProjKeyIngredPriceMedian = CType(ConvertedValue, Single)
                Case "KeyIngredPriceInc"
                    My.Settings.ProfitProjKeyIngredPriceInc = CType(ConvertedValue, Single)
                Case "PurchPriceMedian"
                    My.Settings.ProfitProjPurchPriceMedian = CType(ConvertedValue, Single)
                Case "PurchPriceInc"
                    My.Settings.ProfitProjPurchPriceInc = CType(ConvertedValue, Single)
                Case "SalePriceMedian"
                    My.Settings.ProfitProjSalePriceMedian = CType(ConvertedValue, Single)
                Case "SalePriceInc"
                    My.Settings.ProfitProjSalePriceInc = CType(ConvertedValue, Single)
            End Select
            ' The settings are saved once after any case, and then the sheet is rebuilt so it
            ' shows the new values.
            My.Settings.Save()
            Call SetupProfitProjectionSheet()
        End If
    End Sub

End Class
