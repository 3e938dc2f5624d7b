' Toolbar handlers for the cattle-group spreadsheet form that paste, cut, delete and rename
' groups, fit a group's periods to its target finished weight, and print sheets. Every handler
' works on the shared CattleGroups list, whose index maps to a spreadsheet column through
' CGColsStart. Mutating handlers call the DB routines first, then change the list, then update the
' Current and Previous selection fields (group, name, periods count, column), and finish with
' PopulateCattleGroupCombo and a redraw. Cut stores the removed group in CopiedCG and enables the
' paste button, and paste builds a new group from it. Drop-down variants find their group by
' parsing the "name -- date" text of the clicked item.
Imports System.Text
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pastes a new group built from CopiedCG, placed first in the list and made the current group,
    ''' then recalculated and redrawn.
    ''' </summary>
    Private Sub TSBPasteGroup_Click(Sender As Object, e As EventArgs) Handles TSBPasteGroup.Click

        Dim NewArrivalDate As String = CopiedCG.GroupArrivalDate
        Dim NewGroupName As String = CopiedCG.GroupName
        ' Only the name is checked for clashes, not the arrival date. The loop keeps prompting
        ' until no group has the entered name. A group that was cut is no longer in the list, so
        ' it can usually be pasted back under its own name.
        Do While CattleGroups.FindIndex(Function(CG As clsCattleGroup) CG.GroupName = NewGroupName) >= 0
            NewGroupName = InputBox(RM.GetString("Please enter a new name for the Cattle Group being Pasted."), RM.GetString("Enter New Group Name"), NewGroupName)
            ' InputBox returns an empty string on Cancel as well as on blank input, so either one
            ' abandons the paste without touching the database.
            If NewGroupName = "" Then
                fpsCattleGroups.Focus()
                Exit Sub
            End If
        Loop

        Dim PastedCG As New clsCattleGroup(CopiedCG, NewGroupName)
        ' Puts this cattle group at the beginning of the cattle group list
        DBAddCattleGroup(PastedCG.GroupName, PastedCG.GroupArrivalDate, PastedCG)
        ' Inserting at index 0 puts the group in column CGColsStart, because a group's column is
        ' its list index plus CGColsStart.
        CattleGroups.Insert(0, PastedCG)
        ' The last group column is recalculated from the new count. For example, with CGColsStart
        ' = 2 and four groups, CGColsEnd = 5.
        CGColsEnd = (CattleGroups.Count - 1) + CGColsStart

        ' The outgoing current group is saved as previous before the pasted group takes its place.
        PreviousCG = CurrentCG
        PreviousCGName = CurrentCG.GroupName
        PreviousPeriodsCount = CurrentCG.Periods.Count
        PreviousCGCol = CurrentCGCol

        CurrentCG = PastedCG
        CurrentCGName = PastedCG.GroupName
        CurrentPeriodsCount = PastedCG.Periods.Count
        CurrentCGCol = CGColsStart

        PopulateCattleGroupCombo(comboCattleGroup, CurrentCG.GroupID)

        ' The calculation path follows the application-wide mode setting here, while
        ' HandleAutoAdjustPeriodsForDesiredWeight checks the group's own ProgramMode.
        If My.Settings.ProgramMode = "Accounting" Then
            CalculateAccounting(CurrentCG)
        Else
            CalculateProjections(CurrentCG, 0)
        End If
        ReDrawForm()
    End Sub

    ''' <summary>
    ''' Deletes the group under the active cell after the user confirms, then repairs the
    ''' current/previous selection.
    ''' </summary>
    Private Sub TSSBDeleteGroup_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles TSSBDeleteGroup.ButtonClick
        Dim SelectedCol As Integer = fpsvCattleGroups.ActiveColumnIndex
        Dim SelectedRow As Integer = fpsvCattleGroups.ActiveRowIndex
        Dim CG As clsCattleGroup
        Dim GroupName As String

        ' Nothing is deleted when IsOnlyCattleGroup returns True for the current count.
        If IsOnlyCattleGroup(CattleGroups.Count) Then
            Exit Sub
        End If

        ' The active cell must lie inside the group rows (start through expanded end) and the
        ' group columns. Subtracting CGColsStart gives the list index, so with CGColsStart = 3,
        ' column 5 selects CattleGroups(2).
        If SelectedRow >= CattleGroupRowsStart And SelectedRow <= CattleGroupRowsExpandedEnd And SelectedCol >= CGColsStart And SelectedCol <= CGColsEnd Then
            CG = CattleGroups(SelectedCol - CGColsStart)
            GroupName = CG.GroupName
            ' Button2 (No) is the default, so pressing Enter does not delete.
            If MessageBox.Show("Are you sure you wish to delete the Cattle Group '" & GroupName & "'?.", "Confirm Group Deletion", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' CurrentCG is kept in TempCG before any reassignment, so it can be moved into the
            ' previous slot below.
            TempCG = CurrentCG
            ' The database row is deleted before the in-memory list is changed.
            DBDeleteCattleGroup(GroupName, CG.GroupArrivalDate, True, CG.GroupID)
            CattleGroups.Remove(CG)


            ' Selection repair. If the deleted group was both current and previous, the first
            ' remaining group becomes current at CGColsStart. If it was only current, the previous
            ' group is restored as current and the old current becomes previous. If it was only
            ' previous, the current group also fills the previous slot.
            If CG.GroupID = CurrentCG.GroupID Then
                If CG.GroupID = PreviousCG.GroupID Then
                    PreviousCG = TempCG
                    PreviousCGName = TempCG.GroupName
                    PreviousPeriodsCount = TempCG.Periods.Count
                    ' PreviousCGCol is assigned while CurrentCGCol still holds the old column, so
                    ' this line must stay before CurrentCGCol is reassigned.
                    PreviousCGCol = CurrentCGCol
                    ' When the list has become empty, the current fields are left as they were.
                    If Not CattleGroups.Count < 1 Then
                        CurrentCG = CattleGroups.First
                        CurrentCGName = CattleGroups.First.GroupName
                        CurrentPeriodsCount = CattleGroups.First.Periods.Count
                        CurrentCGCol = CGColsStart
                    End If
                Else
                    CurrentCG = PreviousCG
                    CurrentCGName = PreviousCG.GroupName
                    CurrentPeriodsCount = PreviousCG.Periods.Count
                    ' CurrentCGCol takes the previous column first, so the PreviousCGCol
                    ' assignment a few lines down receives that same restored column.
                    CurrentCGCol = PreviousCGCol

                    PreviousCG = TempCG
                    PreviousCGName = TempCG.GroupName
                    PreviousPeriodsCount = TempCG.Periods.Count
                    PreviousCGCol = CurrentCGCol
                End If
            Else
                If CG.GroupID = PreviousCG.GroupID Then
                    PreviousCG = CurrentCG
                    PreviousCGName = CurrentCG.GroupName
                    PreviousPeriodsCount = CurrentCG.Periods.Count
                    PreviousCGCol = CurrentCGCol
                End If
            End If

            PopulateCattleGroupCombo(comboCattleGroup, CurrentCG.GroupID)
            ReDrawForm()

        Else
            MessageBox.Show("You have clicked 'Delete Group' but your active cell is not located within a Group on the spreadsheet." & vbCrLf & vbCrLf &
                            "If you want to Delete a Group, either click on a cell within a Group and try again, or select the Group from the drop down list provided by clicking the down arrow at the right of the 'Delete Group' button.", "No Group Selected for Deleting", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the group named by the clicked drop-down item. The item text is parsed into name and
    ''' arrival date and looked up in CattleGroups.
    ''' </summary>
    Private Sub TSSBDeleteGroup_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBDeleteGroup.DropDownItemClicked
        Dim GroupName As String
        Dim ArrivalDate As Date = #01/01/1900#
        Dim IndexInList As Integer
        Dim CG As clsCattleGroup
        Dim ClickedItemText As String
        Dim DialogResult As Integer

        If IsOnlyCattleGroup(CattleGroups.Count) Then
            Exit Sub
        End If
        ' sender is late-bound as Object. Hiding its drop-down closes the menu before the modal
        ' confirmation appears.
        sender.DropDown.Hide()


        If MessageBox.Show("Are you sure you wish to delete the Cattle Group '" & e.ClickedItem.Text & "'?.", "Confirm Group Deletion", MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        GroupName = ""
        ClickedItemText = e.ClickedItem.Text
        ' AndAlso skips the lookup when parsing fails. A negative index from GetGroupIndexInList
        ' means no group matched, which leads to the "not found" message.
        If ParseCattleGroupNameAndArrivalDate(ClickedItemText, GroupName, ArrivalDate) AndAlso GetGroupIndexInList(GroupName, ArrivalDate, CattleGroups) >= 0 Then
            CG = CattleGroups(GetGroupIndexInList(GroupName, ArrivalDate, CattleGroups))


            ' From here the database delete, list removal and selection repair mirror the
            ' active-cell delete handler.
            TempCG = CurrentCG
            DBDeleteCattleGroup(CG.GroupName, CG.GroupArrivalDate, True, CG.GroupID)
            CattleGroups.Remove(CG)

            If CG.GroupID = CurrentCG.GroupID Then
                If CG.GroupID = PreviousCG.GroupID Then
                    PreviousCG = TempCG
                    PreviousCGName = TempCG.GroupName
                    PreviousPeriodsCount = TempCG.Periods.Count
                    PreviousCGCol = CurrentCGCol

                    If Not CattleGroups.Count < 1 Then
                        CurrentCG = CattleGroups.First
                        CurrentCGName = CattleGroups.First.GroupName
                        CurrentPeriodsCount = CattleGroups.First.Periods.Count
                        CurrentCGCol = CGColsStart
                    End If
                Else
                    CurrentCG = PreviousCG
                    CurrentCGName = PreviousCG.GroupName
                    CurrentPeriodsCount = PreviousCG.Periods.Count
                    CurrentCGCol = PreviousCGCol

                    PreviousCG = TempCG
                    PreviousCGName = TempCG.GroupName
                    PreviousPeriodsCount = TempCG.Periods.Count
                    PreviousCGCol = CurrentCGCol
                End If

            Else
                If CG.GroupID = PreviousCG.GroupID Then
                    PreviousCG = CurrentCG
                    PreviousCGName = CurrentCG.GroupName
                    PreviousPeriodsCount = CurrentCG.Periods.Count
                    PreviousCGCol = CurrentCGCol
                End If
            End If

            PopulateCattleGroupCombo(comboCattleGroup, CurrentCG.GroupID)
            ReDrawForm()
        Else
            DialogResult = MessageBox.Show("The system could not locate the Group '" & e.ClickedItem.Text & "'." & vbNewLine &
                                    vbNewLine & "No Group will be deleted.", "Group Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The button form always works on the current group. The drop-down form lets the user pick any
    ''' group.
    ''' </summary>
    Private Sub TSSBDesiredOutWeight_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles TSSBDesiredOutWeight.ButtonClick
        HandleAutoAdjustPeriodsForDesiredWeight(CurrentCG)
    End Sub

    Private Sub TSSBDesiredOutWeight_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBDesiredOutWeight.DropDownItemClicked

        Dim ClickedItemText = e.ClickedItem.Text
        Dim GroupName As String = ""
        Dim ArrivalDate As Date = #01/01/1900#
        ' Parsing runs as part of the declaration, before any branch, using the same "name --
        ' date" format as the other drop-downs.
        Dim ParseSuccessful As Boolean = ParseCattleGroupNameAndArrivalDate(e.ClickedItem.Text, GroupName, ArrivalDate)
        Dim IndexInList As Integer
        Dim DialogResult As Integer

        If ParseSuccessful Then
            IndexInList = GetGroupIndexInList(GroupName, ArrivalDate, CattleGroups)

            ' A negative index means no group in the list matched the parsed name and date.
            If IndexInList >= 0 Then
                HandleAutoAdjustPeriodsForDesiredWeight(CattleGroups(IndexInList))
            Else
                DialogResult = MessageBox.Show("The system could not locate the Group '" & e.ClickedItem.Text & "'." & vbNewLine &
                                       vbNewLine & "No Group will have its Periods adjusted to the Target Finished Weight.", "Group Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Else
            ' A label that cannot be parsed gets the same message as a group that is not in the
            ' list.
            DialogResult = MessageBox.Show("The system could not locate the Group '" & e.ClickedItem.Text & "'." & vbNewLine &
                               vbNewLine & "No Group will have its Periods adjusted to the Target Finished Weight.", "Group Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Recalculates the group, then either reports that no change is needed or asks the group to
    ''' adjust its periods. Only an "OK" result is saved to the database and triggers a full redraw.
    ''' Every other path redraws only the totals and desired-weight areas.
    ''' </summary>
    Private Sub HandleAutoAdjustPeriodsForDesiredWeight(ByRef CG As clsCattleGroup)
        Dim Result As String

        If CG.ProgramMode = "Accounting" Then
            CalculateAccounting(CG)
        Else
            CalculateProjections(CG, 0)
        End If

        ' The exact-equality test works on the freshly calculated totals. For example, if periods
        ' cover 150 days and the desired weight is reached at day 150, nothing is changed.
        If CG.CalcTtlDaysInPeriods = CG.CalcTtlDaysToDesiredWeight Then
            AlertUserNoChangeToPeriodsRequired(CG)
            ReDrawGroupTotals()
            ReDrawDesiredWeight()
            Exit Sub
        End If

        ' AdjustPeriodsToDesiredWeight reports its outcome as a string, and any value other than
        ' "OK" is treated as no change.
        Result = CG.AdjustPeriodsToDesiredWeight

        If Result = "OK" Then
            ' Success
            DBUpdateCattleGroup(CG, True)
            ' After a successful adjustment, the group's mode is set to the application setting
            ' before the summary calculations run.
            CG.ProgramMode = My.Settings.ProgramMode
            CG.PerformSummaryCalcs()
            ReDrawForm()
        Else
            ReDrawGroupTotals()
            ReDrawDesiredWeight()
            Exit Sub
        End If
    End Sub

    Private Sub AlertUserNoChangeToPeriodsRequired(CG As clsCattleGroup)
        Dim Msg As String
        Dim Ttl As String
        Dim Buttons As System.Windows.Forms.MessageBoxButtons
        Dim Style As System.Windows.Forms.MessageBoxIcon
        Dim DefaultButton As System.Windows.Forms.MessageBoxDefaultButton
        Dim Response As System.Windows.Forms.DialogResult
        Dim GroupName As String

        ' The label uses the same "name -- short date" shape that
        ' ParseCattleGroupNameAndArrivalDate splits.
        GroupName = CG.GroupName & " -- " & CG.GroupArrivalDate.ToShortDateString

        Msg = RM.GetString("For the Group:") & vbNewLine &
                    vbNewLine & vbTab & GroupName & vbNewLine &
                    vbNewLine & RM.GetString("The Target Finished Weight already occurs at the end of the last Period.") & vbNewLine &
                    vbNewLine & RM.GetString("No changes to the Periods are required.")
        Ttl = RM.GetString("No Changes to Periods Required")
        Buttons = MessageBoxButtons.OK
        Style = MessageBoxIcon.Information
        DefaultButton = MessageBoxDefaultButton.Button1
        Response = MessageBox.Show(Msg, Ttl, Buttons, Style, DefaultButton)
    End Sub

    ''' <summary>
    ''' The list is cleared and rebuilt every time the menu opens, so it always matches the current
    ''' sheets and never shows duplicates.
    ''' </summary>
    Private Sub TSSBPrint_DropDownOpening(sender As Object, e As EventArgs) Handles TSSBPrint.DropDownOpening
        sender.DropDownItems.Clear()

        For Each mySheet As SheetView In fpsCattleGroups.Sheets
            sender.DropDownItems.Add(mySheet.SheetName)

        Next
    End Sub

    Private Sub TSSBPrint_ButtonClick(sender As Object, e As EventArgs) Handles TSSBPrint.ButtonClick
        HandlePrintSheet(fpsCattleGroups.ActiveSheet)
    End Sub

    ''' <summary>
    ''' Finds the chosen sheet by name. Sheets whose redraw flag is set are rebuilt before printing.
    ''' The case labels are resource strings, so sheet names must match those localized texts, and
    ''' any other sheet is printed as it stands.
    ''' </summary>
    Private Sub TSSBPrint_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBPrint.DropDownItemClicked
        Dim SheetName As String
        Dim SheetToPrint As SheetView

        SheetName = e.ClickedItem.Text
        SheetToPrint = fpsCattleGroups.Sheets.Find(SheetName)

        If Not IsNothing(SheetToPrint) Then

            Select Case SheetName

                Case RM.GetString("Cattle Groups")
                 ' This is already correct
                Case RM.GetString("Feed Use")
                    If NeedsReDrawFeedUse Then
                        SetupFeedUseSheet()
                    End If
                Case RM.GetString("Profit Summary")
                    If NeedsReDrawProfitSummary Then
                        SetupProfitSummarySheet()
                    End If
                Case RM.GetString("Profit Projections")
                    If NeedsReDrawProfitProjections Then
                        SetupProfitProjectionSheet()
                    End If
                Case RM.GetString("Period Costs")
                    If NeedsReDrawPeriodCosts Then
                        SetupPeriodCostsSheet()
                    End If
            End Select
            HandlePrintSheet(SheetToPrint)
        End If

    End Sub

    ''' <summary>
    ''' Public entry point that prints whichever sheet is active.
    ''' </summary>
    Public Sub Print()

        HandlePrintSheet(fpsCattleGroups.ActiveSheet)
    End Sub

    ''' <summary>
    ''' Prints the sheet through the Spread print engine, with a preview and a print dialog. A
    ''' selection of more than one cell limits the print to that range; otherwise the whole sheet is
    ''' printed.
    ''' </summary>
    Private Sub HandlePrintSheet(Sheet As SheetView)

        Dim myPrintInfo As PrintInfo = New PrintInfo
        Dim myPrintMargin As PrintMargin = New PrintMargin
        Dim mySelection As CellRange

        ' Only the first selection range is considered.
        mySelection = Sheet.GetSelection(0)

        If Not IsNothing(mySelection) Then
            If mySelection.ColumnCount > 1 Or mySelection.RowCount > 1 Then
                ' A Row or Column of -1 marks whole columns or rows selected, so that side of the
                ' range widens to the full sheet. For example, Column = 2 with ColumnCount = 3
                ' prints columns 2 through 4.
                myPrintInfo.ColStart = If(mySelection.Column = -1, 0, mySelection.Column)
                myPrintInfo.ColEnd = If(mySelection.ColumnCount = -1, Sheet.ColumnCount - 1, mySelection.Column + (mySelection.ColumnCount - 1))
                myPrintInfo.RowStart = If(mySelection.Row = -1, 0, mySelection.Row)
                myPrintInfo.RowEnd = If(mySelection.RowCount = -1, Sheet.RowCount - 1, mySelection.Row + (mySelection.RowCount - 1))
            Else
                myPrintInfo.ColStart = 0
                myPrintInfo.ColEnd = Sheet.ColumnCount - 1
                myPrintInfo.RowStart = 0
                myPrintInfo.RowEnd = Sheet.RowCount - 1
            End If
        Else
            myPrintInfo.ColStart = 0
            myPrintInfo.ColEnd = Sheet.ColumnCount - 1
            myPrintInfo.RowStart = 0
            myPrintInfo.RowEnd = Sheet.RowCount - 1
        End If

        myPrintInfo.ShowGrid = False
        myPrintInfo.ShowRowHeader = PrintHeader.Hide
        myPrintInfo.UseMax = True
        myPrintInfo.Preview = True
        myPrintInfo.ShowPrintDialog = True
        ' PrintType.CellRange makes the ColStart/ColEnd/RowStart/RowEnd values above take effect.
        myPrintInfo.PrintType = PrintType.CellRange
        myPrintInfo.UseSmartPrint = True

        myPrintMargin.Left = 50
        myPrintMargin.Right = 50
        myPrintMargin.Top = 40
        myPrintMargin.Bottom = 40
        myPrintMargin.Header = 25
        myPrintMargin.Footer = 25

        ' Spread header codes: /l, /c and /r start the left, centre and right sections; /fn, /fz,
        ' /fb and /fu set font name, size, bold and underline. The sheet name is run through
        ' RM.GetString, like the captions.
        myPrintInfo.Header = "/l /fn""Arial"" /fz""12"" /fb1 " & ProgramNameMedium & "/c /fn""Arial"" /fz""14"" /fb1 /fu1" & RM.GetString(Sheet.SheetName) & " " & RM.GetString("Report") & "/r /fn""Arial"" /fz""12"" /fb1 /fu0" & RM.GetString(My.Settings.ProgramMode) & " " & RM.GetString("Mode")
        ' /ds inserts the print date, /p the page number and /pc the page count.
        myPrintInfo.Footer = "/l " & RM.GetString("Printed") & " /ds /c " & RM.GetString("Page") & " /p " & RM.GetString("of") & " /pc"
        myPrintInfo.Margin = myPrintMargin
        Sheet.PrintInfo = myPrintInfo
        fpsCattleGroups.PrintSheet(Sheet)
    End Sub

    ''' <summary>
    ''' Rebinds the group combo, reselects the given group, and stores its ID, index and display
    ''' text in settings. CattleGroupComboBeingRequeried stays True throughout, and
    ''' CattleGroupBeingRenamed is cleared at the end.
    ''' </summary>
    Private Sub RequeryCattleGroupCombo(GroupID As Long)

        CattleGroupComboBeingRequeried = True

        ClsCattleGroupBindingSource.ResetBindings(False)
        My.Settings.Save()

        comboCattleGroup.SelectedValue = GroupID

        My.Settings.CurrentCattleGroupID = CInt(GroupID)
        My.Settings.CurrentCattleGroupSelectedIndex = comboCattleGroup.SelectedIndex
        My.Settings.CurrentCattleGroupName = comboCattleGroup.Text
        My.Settings.Save()

        CattleGroupComboBeingRequeried = False
        CattleGroupBeingRenamed = False
    End Sub
    ''' <summary>
    ''' Splits a "name -- date" label into its parts and returns False when either part cannot be
    ''' recovered. For example, in "Pen 4 -- d" the "--" is found at position 7, the name is Mid(1,
    ''' 5) = "Pen 4", and the date text starts at position 10. The first "--" always decides the
    ''' split.
    ''' </summary>
    Private Function ParseCattleGroupNameAndArrivalDate(NameAndArrivalDate As String, ByRef GroupName As String, ByRef GroupArrivalDate As Date) As Boolean

        Dim FirstPosOfDelimiter As Integer

        FirstPosOfDelimiter = InStr(NameAndArrivalDate, "--")
        If FirstPosOfDelimiter <= 0 Then
            ' String not found
            GroupName = ""
            ' Assigning Nothing to a Date gives DateTime.MinValue.
            GroupArrivalDate = Nothing
            Return False
        End If

        ' Taking FirstPosOfDelimiter - 2 characters drops the space before "--", and starting at
        ' +3 skips "-- ".
        GroupName = Trim(Mid(NameAndArrivalDate, 1, FirstPosOfDelimiter - 2))
        ' CDate parses with the current culture, so the date part has to be in the same
        ' culture-formatted form the labels are built with; any other date part returns False.
        If Not IsDate(Trim(Mid(NameAndArrivalDate, FirstPosOfDelimiter + 3, 256))) Then Return False
        GroupArrivalDate = CDate(Trim(Mid(NameAndArrivalDate, FirstPosOfDelimiter + 3, 256)))

        ' A name that is empty after trimming is rejected.
        If Len(GroupName) <= 0 Or Len(GroupArrivalDate) <= 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Renames the group under the active cell. Unlike paste, any non-empty name is accepted,
    ''' including one another group already uses.
    ''' </summary>
    Private Sub TSSBRenameGroup_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles TSSBRenameGroup.ButtonClick

        Dim SelectedCol As Integer = fpsvCattleGroups.ActiveColumnIndex
        Dim SelectedRow As Integer = fpsvCattleGroups.ActiveRowIndex
        Dim CG As clsCattleGroup
        Dim GroupName As String
        Dim ArrivalDate As Date
        Dim NewGroupName As String = ""

        If SelectedRow >= CattleGroupRowsStart And SelectedRow <= CattleGroupRowsExpandedEnd And SelectedCol >= CGColsStart And SelectedCol <= CGColsEnd Then

            CG = CattleGroups(SelectedCol - CGColsStart)
            GroupName = CG.GroupName
            ArrivalDate = CG.GroupArrivalDate
            NewGroupName = InputBox("Enter a New name for Group '" & GroupName & "':", "Rename An Existing Group", GroupName)
            If NewGroupName = "" Then
                Exit Sub
            End If

            ' The name is changed on the group and its periods before the group is saved.
            CG.GroupName = NewGroupName
            CG.UpdateGroupNameInPeriods(NewGroupName)
            DBUpdateCattleGroup(CG, True)
            ' The group's title cells in the group block and the totals block are updated
            ' directly, ahead of the full redraw.
            fpsvCattleGroups.Cells(CattleGroupRowsStart, SelectedCol).Text = NewGroupName
            fpsvCattleGroups.Cells(GroupTotalsRowsStart, SelectedCol).Text = NewGroupName
            ' When CG is the same object as CurrentCG or PreviousCG, the names already match after
            ' the rename, so the cached name copies are refreshed.
            If CG.GroupName = CurrentCG.GroupName Then
                CurrentCGName = CG.GroupName
            End If
            If CG.GroupName = PreviousCG.GroupName Then
                PreviousCGName = CG.GroupName
            End If

            PopulateCattleGroupCombo(comboCattleGroup, CurrentCG.GroupID)

            ReDrawForm()
        Else
            MessageBox.Show("You have clicked 'Rename Group' but your active cell is not located within a Group on the spreadsheet." & vbCrLf & vbCrLf &
                            "If you want to Rename a Group, either click on a cell within a Group and try again, or select the Group from the drop down list provided by clicking the down arrow at the right of the 'Rename Group' button.", "No Group Selected for Renaming", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Renames the group named by the clicked drop-down item. The sheet cells are not written
    ''' directly; ReDrawForm shows the new name.
    ''' </summary>
    Private Sub TSSBRenameGroup_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBRenameGroup.DropDownItemClicked
        Dim GroupName As String = ""
        Dim ArrivalDate As Date = #01/01/1900#
        Dim IndexInList As Integer
        Dim CG As clsCattleGroup
        Dim ClickedItemText As String
        Dim DialogResult As Integer
        Dim NewGroupName As String = ""


        ClickedItemText = e.ClickedItem.Text
        sender.DropDown.Hide()


        ' The new name is asked for before the list lookup, and cancelling or leaving it blank
        ' returns without changes.
        If ParseCattleGroupNameAndArrivalDate(e.ClickedItem.Text, GroupName, ArrivalDate) Then
            NewGroupName = InputBox("Enter a new name for Group '" & GroupName & "':", "Rename An Existing Group", GroupName)
            If NewGroupName = "" Then
                Exit Sub
            End If

            IndexInList = GetGroupIndexInList(GroupName, ArrivalDate, CattleGroups)
            CG = CattleGroups(IndexInList)
            CG.GroupName = NewGroupName
            CG.UpdateGroupNameInPeriods(NewGroupName)
            DBUpdateCattleGroup(CG, True)
            If CG.GroupName = CurrentCG.GroupName Then
                CurrentCGName = CG.GroupName
            End If
            If CG.GroupName = PreviousCG.GroupName Then
                PreviousCGName = CG.GroupName
            End If

            PopulateCattleGroupCombo(comboCattleGroup, CurrentCG.GroupID)

            ReDrawForm()
        Else
            DialogResult = MessageBox.Show("The system could not locate the Group '" & e.ClickedItem.Text & "'." & vbNewLine &
                                    vbNewLine & "No Group will be renamed.", "Group Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Removes the group under the active cell like delete, but without confirmation. The group is
    ''' kept in CopiedCG and the paste button is enabled.
    ''' </summary>
    Private Sub TSSBCutGroup_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles TSSBCutGroup.ButtonClick

        If IsOnlyCattleGroup(CattleGroups.Count) Then
            Exit Sub
        End If

        Dim SelectedCol As Integer = fpsvCattleGroups.ActiveColumnIndex
        Dim SelectedRow As Integer = fpsvCattleGroups.ActiveRowIndex
        Dim CG As clsCattleGroup

        If SelectedRow >= CattleGroupRowsStart And SelectedRow <= CattleGroupRowsExpandedEnd And SelectedCol >= CGColsStart And SelectedCol <= CGColsEnd Then

            CG = CattleGroups(SelectedCol - CGColsStart)
            ' CopiedCG keeps the removed group object. Paste later builds a fresh group from it
            ' and saves that as a new database entry.
            CopiedCG = CG

            TempCG = CurrentCG
            DBDeleteCattleGroup(CG.GroupName, CG.GroupArrivalDate, True, CG.GroupID)
            CattleGroups.Remove(CG)

            TSBPasteGroup.Enabled = True ' enable this.

            ' The same selection repair as delete, because the cut group has already left both the
            ' database and the list.
            If CG.GroupID = CurrentCG.GroupID Then
                If CG.GroupID = PreviousCG.GroupID Then
                    PreviousCG = TempCG
                    PreviousCGName = TempCG.GroupName
                    PreviousPeriodsCount = TempCG.Periods.Count
                    PreviousCGCol = CurrentCGCol
                    If Not CattleGroups.Count < 1 Then
                        CurrentCG = CattleGroups.First
                        CurrentCGName = CattleGroups.First.GroupName
                        CurrentPeriodsCount = CattleGroups.First.Periods.Count
                        CurrentCGCol = CGColsStart
                    End If
                Else
                    CurrentCG = PreviousCG
                    CurrentCGName = PreviousCG.GroupName
                    CurrentPeriodsCount = PreviousCG.Periods.Count
                    CurrentCGCol = PreviousCGCol

                    PreviousCG = TempCG
                    PreviousCGName = TempCG.GroupName
                    PreviousPeriodsCount = TempCG.Periods.Count
                    PreviousCGCol = CurrentCGCol
                End If
            Else
                If CG.GroupID = PreviousCG.GroupID Then
                    PreviousCG = CurrentCG
                    PreviousCGName = CurrentCG.GroupName
                    PreviousPeriodsCount = CurrentCG.Periods.Count
                    PreviousCGCol = CurrentCGCol
                End If
            End If

            PopulateCattleGroupCombo(comboCattleGroup, CurrentCG.GroupID)
            ReDrawForm()

        Else
            MessageBox.Show("You have clicked 'Cut Group' but your active cell is not located within a Group on the spreadsheet." & vbCrLf & vbCrLf &
                            "If you want to Cut a Group, either click on a cell within a Group and try again, or select the Group from the drop down list provided by clicking the down arrow at the right of the 'Cut Group' button.", "No Group Selected for Cutting", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
End Class
