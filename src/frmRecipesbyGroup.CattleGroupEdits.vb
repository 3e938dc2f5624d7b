' Handles the form's editing, printing and window upkeep around the simulation spread sheet. When
' a Group Totals cell is edited, its Tag names a CurrentCG property. The value is converted and,
' for the name and arrival date, checked for duplicates. It is then set on CurrentCG, written to
' the database, copied into the group's periods, and the sheet is rebuilt through ReDrawForm. The
' rest covers printing sheets from a split button, running projection or accounting calculations,
' saving and restoring window size, location and state in My.Settings, acting on a pending
' RefreshWht when the form is entered, and binding the cattle group and economics combos.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing

Partial Public Class frmRecipesbyGroup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The edited cell's Tag holds the name of the CurrentCG property the cell is bound to. That
    ''' one name drives the conversion, the reflective set, the database column and the follow-up
    ''' work in the Select Case at the end. An empty cell value, or a Nothing result from
    ''' ConvertValue, leaves CurrentCG and the database unchanged.
    ''' </summary>
    Public Sub CattleGroupDataChanged(ByVal ChangedRow As Integer, ByVal ChangedCol As Integer)
        'Colum 3 on the Group Totals rows only is changed on this form. That column is the GroupTotals column and its value cannot be changed.
        'The Only properties of the CattleGroup can be changed that have their PeriodTotals column in that row set to EDITABLE
        'These properties are GroupName, GroupArrivalDate
        'The Period Columns of this row cannot be changed unless the 'Cascade' Checkbox is checked.
        'All of the Editable Group TOtals cells are also editable for the Day Steps form.
        'Therefore, all Editable Group Totals cells (except for a changing the group name) will also  be updated on the Day Steps form.
        Dim ColName As String = CStr(fpsvSimulation.Cells(ChangedRow, ChangedCol).Tag)
        ' A cell with no Tag is bound to no property, so the user is told and nothing else runs.
        If (String.IsNullOrEmpty(ColName)) Then
            MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & vbCrLf & vbCrLf & RM.GetString("Any changes will be discarded."), RM.GetString("Cell Not Editable"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            Exit Sub '===============================================> Exit Here
        End If
        Dim GroupIndex As Integer
        Dim propValue As Object
        Dim CGValue As Object
        Dim GrpValueAsDT As Date
        Dim GrpValueAsVar As Object
        Dim GroupName As String
        Dim GrpPurchaseDate As Date
        Dim grID As Long
        ' The pre-edit name and arrival date are captured before anything changes. They are what
        ' DBEditCattleGroups receives to find the record, and what is written back into the cell
        ' when a duplicate is rejected.
        GroupName = CurrentCG.GroupName
        GrpPurchaseDate = CurrentCG.GroupArrivalDate
        grID = CurrentCG.GroupID
        ' The raw cell value is kept apart from the converted one: GrpValueAsVar is used in the
        ' duplicate checks and messages, while CGValue is what gets assigned and stored.
        GrpValueAsVar = fpsvSimulation.Cells(ChangedRow, ChangedCol).Value
        If IsNothing(GrpValueAsVar) Then
            Exit Sub
        End If
        ' Converts the raw cell value for the property named by ColName; the meaning of the second
        ' argument is left to ConvertValue.
        CGValue = ConvertValue(ColName, 2, GrpValueAsVar)
        If IsNothing(CGValue) Then
            Exit Sub
        End If
        ' Only GroupName and GroupArrivalDate get a duplicate check; every other tagged column
        ' jumps straight to DoChange.
        If Not (ColName = "GroupName") Then
            If Not (ColName = "GroupArrivalDate") Then
                GoTo DoChange
            End If
        End If
        If ColName = "GroupName" Then
            ' The check compares the new name with every group in CattleGroups by name alone,
            ' whatever its arrival date. Re-entering the current group's own name also matches
            ' that group and takes this branch.
            GroupIndex = CattleGroups.FindIndex(Function(x) x.GroupName = GrpValueAsVar)
            If GroupIndex >= 0 Then
                Dim MsgBoxAnswer1 As Integer
                MsgBoxAnswer1 = MessageBox.Show(RM.GetString("You changed the Cattle Group Name, and that Group Name and Arrival Date combination already exists.") & vbCrLf &
                                                vbCrLf &
                                                "The Cattle Group Name is '" & GrpValueAsVar & "'" & vbCrLf &
                                                "The Cattle Group Arrival Date is '" & GrpPurchaseDate & "'" & vbCrLf & vbCrLf &
                                                "Please try again.",
"Invalid Group Name Entered", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                ' CurrentCG has not been touched yet, so putting the old name back makes the cell
                ' agree with the object again.
                fpsvSimulation.Cells(ChangedRow, ChangedCol).Value = GroupName
                Exit Sub
            End If
        Else
            If ColName = "GroupArrivalDate" Then
                ' The arrival date check likewise compares dates alone against every group,
                ' including the current one.
                GroupIndex = CattleGroups.FindIndex(Function(x) x.GroupArrivalDate = GrpValueAsVar)
                If GroupIndex >= 0 Then
                    Dim MsgBoxAnswer1 As Integer
                    MsgBoxAnswer1 = MessageBox.Show(RM.GetString("You changed the Cattle Group Arrival Date, and that Group Name and Arrival Date combination already exists.") & vbCrLf &
                                                    vbCrLf &
                                                    "The Cattle Group Name is '" & GroupName & "'" & vbCrLf &
                                                    "The Cattle Group Arrival Date is '" & GrpValueAsVar & "'" & vbCrLf & vbCrLf &
                                                    "Please try again.",
    "Invalid Group Arrival Date Entered", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    ' Restores the previous arrival date into the cell, leaving CurrentCG
                    ' unchanged.
                    fpsvSimulation.Cells(ChangedRow, ChangedCol).Value = GrpPurchaseDate
                    Exit Sub
                End If
            End If
        End If
DoChange:
        ' CallByName with vbSet assigns CGValue to the property whose name is in ColName, so each
        ' Tag must exactly match a settable property of the cattle group class. The database edit
        ' that follows is keyed on the pre-edit name and date captured above, so a rename or
        ' re-date can still find its record.
        propValue = CallByName(CurrentCG, ColName, vbSet, CGValue)

        'Update the CattleGroup Table in the Database
        DBEditCattleGroups(GroupName, GrpPurchaseDate, ColName, CGValue)

        ' Follow-up work for each property. A tagged column not listed here gets only the property
        ' set and the database edit, with no period update and no redraw.
        Select Case ColName
            Case "GroupName"
                'Also need to update the Groupname in ALL of the periods within the iCattleGroup Object
                'reload the Cattle Group Combo
                fpsvSimulation.Cells(GroupTotalsRowsStart, 1).Text = CStr(CGValue)
                ' Copies the new name into every period, then saves the whole group. The combo is
                ' rebuilt with grID so the same group stays selected while its NameAndDate text
                ' refreshes.
                CurrentCG.UpdateGroupNameInPeriods(CStr(CGValue))
                DBUpdateCattleGroup(CurrentCG, True)
                PopulateCattleGroupCombo(comboCattleGroup, grID)
            Case "GroupArrivalDate"
                ' The first period's start date is tied to the arrival date. Periods.First
                ' requires the group to have at least one period.
                CurrentCG.Periods.First.PeriodStartDate = CDate(CGValue)
                'Also need to update the GroupArrivalDate gin ALL of the periods within the iCattleGroup Object
                'reload the Cattle Group Combo
                CurrentCG.UpdateGroupArrivalDateInPeriods(CStr(CGValue))
                ' With Cascade checked, the first period's name and the new date go to
                ' CascadeUpdatePeriodStartDate; otherwise only the first period's start date
                ' changes.
                If CheckBoxCascadeUpdatePeriods.Checked = True Then CurrentCG.CascadeUpdatePeriodStartDate(CurrentCG.Periods.First.PeriodName, CDate(CGValue))
                ' Save, rebuild the combo, then redraw, because the period columns show the
                ' changed dates.
                DBUpdateCattleGroup(CurrentCG, True)
                PopulateCattleGroupCombo(comboCattleGroup, grID)
                ReDrawForm()
            Case "NumAnimalsPurchased"
                ' The purchased head count becomes the first period's starting animal count,
                ' converted with CLng.
                CurrentCG.Periods.First.PeriodStartNumAnimals = CLng(CGValue)
                If CheckBoxCascadeUpdatePeriods.Checked = True Then CurrentCG.CascadeUpdatePeriodStartNumAnimals(CurrentCG.Periods.First.PeriodName, CLng(CGValue))
                DBUpdateCattleGroup(CurrentCG, True)
                ReDrawForm()
            Case "PurchaseInWeight"
                ' The purchase weight becomes the first period's in-weight, converted with CSng.
                ' The cascade call also receives the current ProgramMode setting.
                CurrentCG.Periods.First.PeriodInWeight = CSng(CGValue)
                If CheckBoxCascadeUpdatePeriods.Checked = True Then CurrentCG.CascadeUpdatePeriodInWeight(My.Settings.ProgramMode, CurrentCG.Periods.First.PeriodName, CSng(CGValue))
                DBUpdateCattleGroup(CurrentCG, True)
                ReDrawForm()
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the whole sheet from CurrentCG in a fixed order: base setup, clearing the old
    ''' period columns, the group totals rows, then the period rows, then column sizing. Layout is
    ''' suspended for the whole rebuild, and the wait cursor shows while it runs.
    ''' </summary>
    Public Sub ReDrawForm()
        Me.Cursor = Cursors.WaitCursor
        fpsSimulation.SuspendLayout()
        SetupFpSpread()
        ErasePeriodColumns()
        SetupGroupTotalsRows(CurrentCG)
        If RecipesExpanded = True Then
            ' The group's feed ID and feed lists are copied into the form fields only when recipes
            ' are expanded, and this happens before SetupPeriodRows runs.
            GrpProFeedIDs = CurrentCG.GroupProFeedIDs
            GrpFeeds = CurrentCG.GroupFeeds
        End If
        SetupPeriodRows()
        AutoSizeAllColumnsInFPSheet(fpsSimulation, 0, 1, CurrentCG.Periods.Count)
        fpsSimulation.ResumeLayout()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub lblEnvironmentCombo_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblEnvironmentCombo.MouseDoubleClick
        ' Double-clicking the selector's label opens the matching editor form, passing the same
        ' two False flags that TSBDaySteps_Click passes.
        OpenEnvironmentForm(False, False)
    End Sub
    Private Sub lblEconomicsCombo_DoubleClick(sender As Object, e As System.EventArgs) Handles lblEconomicsCombo.DoubleClick
        OpenEconomicsForm(False, False)
    End Sub

    Private Sub lblCattleGroupCombo_DoubleClick(sender As Object, e As System.EventArgs) Handles lblCattleGroupCombo.DoubleClick
        OpenCattleGroupsForm(False, False)
    End Sub
    Private Sub TSBDaySteps_Click(sender As Object, e As System.EventArgs) Handles TSBDaySteps.Click
        ' False, False means an open Day Steps form is reused, and it is shown non-modally.
        OpenDayStepsForm(False, False)
    End Sub
    Private Sub OpenDayStepsForm(ByVal AlwaysOpenNew As Boolean, ByVal ShowAsDialog As Boolean)
        ' The existence check looks for any open frmDaySteps, but the reuse branch works through
        ' the shared FormDaySteps field.
        Me.Cursor = Cursors.WaitCursor
        ' An already open Day Steps form is reused unless a new one is requested. Both paths then
        ' select this form's group by its GroupID.
        If Application.OpenForms.OfType(Of frmDaySteps).Any And AlwaysOpenNew = False Then
            If ShowAsDialog = True Then
                FormDaySteps.ShowDialog()
            Else
                FormDaySteps.Show()
                FormDaySteps.Activate()
            End If
            FormDaySteps.SetCurrentCattleGroup(CurrentCG.GroupID)
        Else
            ' A new instance replaces the shared FormDaySteps reference and becomes an MDI child
            ' of FormMain.
            FormDaySteps = New frmDaySteps
            FormDaySteps.MdiParent = FormMain
            If ShowAsDialog = True Then
                FormDaySteps.ShowDialog()
            Else
                FormDaySteps.Show()
                FormDaySteps.Activate()
            End If
            FormDaySteps.SetCurrentCattleGroup(CurrentCG.GroupID)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TSSBPrint_DropDownOpening(sender As Object, e As System.EventArgs) Handles TSSBPrint.DropDownOpening
        ' The drop-down list is rebuilt each time it opens, so it always matches the sheets that
        ' exist now. Each item's text is a sheet name, which DropDownItemClicked later looks up.
        ' sender is used late-bound here.
        sender.DropDownItems.Clear()

        Dim SheetView As SheetView
        For Each SheetView In fpsSimulation.Sheets
            sender.DropDownItems.Add(SheetView.SheetName)
        Next
    End Sub

    Private Sub TSSBPrint_ButtonClick(sender As Object, e As System.EventArgs) Handles TSSBPrint.ButtonClick
        ' Clicking the button part of the split button prints whichever sheet is active.
        HandlePrintSheet(fpsSimulation.ActiveSheet)
    End Sub

    Private Sub TSSBPrint_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TSSBPrint.DropDownItemClicked
        Dim SheetName As String
        Dim Sheets As SheetViewCollection
        Dim ShtView As SheetView

        SheetName = e.ClickedItem.Text
        Sheets = fpsSimulation.Sheets
        ' Finds the sheet by the clicked item's text; if no sheet has that name, nothing is
        ' printed.
        ShtView = Sheets.Find(SheetName)
        If Not (IsNothing(ShtView)) Then
            HandlePrintSheet(ShtView)
        End If
    End Sub
    ''' <summary>
    ''' Builds a PrintInfo and prints one sheet. The print range comes from the sheet's first
    ''' selection when that selection covers more than one cell; otherwise the whole sheet is
    ''' printed.
    ''' </summary>
    Private Sub HandlePrintSheet(Sheet As SheetView)
        Dim PrintOpts As New PrintInfo
        Dim PrintMarg As New PrintMargin
        Dim sel As Model.CellRange
        sel = Sheet.GetSelection(0)
        If Not IsNothing(sel) Then
            ' A one-cell selection is treated as no selection at all, so the full sheet prints.
            ' For example, Row 2, Column 1, RowCount 4, ColumnCount 3 prints rows 2 to 5 and
            ' columns 1 to 3.
            If sel.ColumnCount > 1 Or sel.RowCount > 1 Then
                ' In Spread, -1 in a selection means whole rows or whole columns. For example,
                ' selecting entire rows 3 to 5 gives Column = -1 and ColumnCount = -1, so every
                ' column from 0 to ColumnCount - 1 is printed for rows 3 to 5.
                PrintOpts.ColStart = If(sel.Column = -1, 0, sel.Column)
                PrintOpts.ColEnd = If(sel.ColumnCount = -1, Sheet.ColumnCount - 1, sel.Column + sel.ColumnCount - 1)
                PrintOpts.RowStart = If(sel.Row = -1, 0, sel.Row)
                PrintOpts.RowEnd = If(sel.RowCount = -1, Sheet.RowCount - 1, sel.Row + sel.RowCount - 1)
            Else
                PrintOpts.ColStart = 0
                PrintOpts.ColEnd = Sheet.ColumnCount - 1
                PrintOpts.RowStart = 0
                PrintOpts.RowEnd = Sheet.RowCount - 1
            End If
        Else
            PrintOpts.ColStart = 0
            PrintOpts.ColEnd = Sheet.ColumnCount - 1
            PrintOpts.RowStart = 0
            PrintOpts.RowEnd = Sheet.RowCount - 1
        End If
        ' Opens with a preview and the print dialog in portrait. PrintType.CellRange makes Spread
        ' honor the start and end rows and columns set above.
        PrintOpts.ShowGrid = False
        PrintOpts.ShowRowHeader = PrintHeader.Inherit
        PrintOpts.ShowColumnHeader = PrintHeader.Inherit
        PrintOpts.UseMax = True
        PrintOpts.Preview = True
        PrintOpts.ShowPrintDialog = True
        PrintOpts.Orientation = PrintOrientation.Portrait
        PrintOpts.PrintType = PrintType.CellRange
        PrintMarg.Left = 50
        PrintMarg.Right = 50
        PrintMarg.Top = 40
        PrintMarg.Bottom = 40
        PrintMarg.Header = 25
        PrintMarg.Footer = 25
        ' Uses Spread's header codes: /l, /c and /r start the left, centre and right parts, /fn
        ' sets the font, /fz the size, /fb bold and /fu underline. The left part shows the program
        ' name, the centre shows the underlined, localised sheet name plus "Report", and the right
        ' shows the current mode.
        PrintOpts.Header = "/l /fn" & Chr(34) & "Arial" & Chr(34) & " /fz" & Chr(34) & "12" & Chr(34) & " /fb1 " & ProgramNameMedium & "/c /fn" & Chr(34) & "Arial" & Chr(34) & " /fz" & Chr(34) & "14" & Chr(34) & " /fb1 /fu1" & RM.GetString(Sheet.SheetName) & " " & RM.GetString("Report") & "/r /fn" & Chr(34) & "Arial" & Chr(34) & " /fz" & Chr(34) & "12" & Chr(34) & " /fb1 /fu0" & RM.GetString(My.Settings.ProgramMode) & " " & RM.GetString("Mode")
        ' In the footer, /ds prints the date, /p the page number and /pc the page count.
        PrintOpts.Footer = "/l " & RM.GetString("Printed") & " /ds /c " & RM.GetString("Page") & " /p " & RM.GetString("of") & " /pc"
        PrintOpts.Margin = PrintMarg
        ' PrintSheet reads the sheet's PrintInfo, so it must be assigned before printing.
        Sheet.PrintInfo = PrintOpts
        fpsSimulation.PrintSheet(Sheet)
    End Sub
    Private Sub btnRunProjections_Click(sender As Object, e As System.EventArgs) Handles btnRunProjections.Click
        ' RunProjections already leaves ProgramMode and the summary totals updated; this handler
        ' repeats both steps and then redraws the sheet.
        RunProjections()
        CurrentCG.ProgramMode = My.Settings.ProgramMode
        CurrentCG.PerformSummaryCalcs()
        ReDrawForm()
    End Sub
    ''' <summary>
    ''' ProgramMode is set to the exact mode string each calculation expects: any setting other than
    ''' "Projection" takes the accounting path. Afterwards it is reset to the saved setting and the
    ''' summary totals are recomputed.
    ''' </summary>
    Public Sub RunProjections()
        If My.Settings.ProgramMode = "Projection" Then
            CurrentCG.ProgramMode = "Projection"
            modProjectionFunctions.CalculateProjections(CurrentCG, 0.0F)
        Else
            CurrentCG.ProgramMode = "Accounting"
            modProjectionFunctions.CalculateAccounting(CurrentCG)
        End If
        CurrentCG.ProgramMode = My.Settings.ProgramMode
        CurrentCG.PerformSummaryCalcs()
    End Sub
    Private Sub frmRecipesbyGroup_Closed(sender As Object, e As System.EventArgs) Handles Me.Closed
        ' Clearing the shared references lets the next opener build a new form. FormRecipesByGroup
        ' is cleared only when it refers to this instance.
        FormSimulation = Nothing
        If FormRecipesByGroup Is Me Then FormRecipesByGroup = Nothing
    End Sub

    Private Sub frmRecipesbyGroup_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Nothing happens until FormShown is set, so sizing done while the form loads is not
        ' saved.
        If FormShown = True Then
            Me.SuspendLayout()
            ' The form is never left maximized: it is turned into a normal window at the origin
            ' with the size from MaxSize.
            If Me.WindowState = FormWindowState.Maximized Then
                Me.WindowState = FormWindowState.Normal
                Me.Location = New Point(0, 0)
                Me.Size = AppearanceFunctions.MaxSize()
            End If
            My.Settings.frmSimulationSize = Me.Size
            My.Settings.frmSimulationLocation = Me.Location
            My.Settings.frmSimulationState = Me.WindowState
            ' The size, location and state are saved on every resize.
            My.Settings.Save()
            UnHighlightSelectors()
            Me.ResumeLayout(True)
        End If
    End Sub
    Private Sub SetupFormSizeLocState()
        ' Restores size, then location, then window state, because SetupFormState may override the
        ' size and location already applied.
        SetupFormSize()
        SetupFormLocation()
        SetupFormState()
    End Sub

    Private Sub SetupFormSize()
        ' A saved size smaller than 200 in either dimension is replaced by the defaults, which are
        ' saved at once. For example, a saved 150 by 800 size falls back to FormDefaultWidth by
        ' FormDefaultHeight.
        If My.Settings.frmSimulationSize.Height < 200 Or My.Settings.frmSimulationSize.Width < 200 Then
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmSimulationSize = Me.Size
            My.Settings.Save()
        Else
            Me.Height = My.Settings.frmSimulationSize.Height
            Me.Width = My.Settings.frmSimulationSize.Width
        End If
    End Sub

    Private Sub SetupFormLocation()
        Dim FormMoved As Boolean
        FormMoved = False
        Me.Location = My.Settings.frmSimulationLocation
        ' Negative coordinates are clamped to zero, and the setting is rewritten only when
        ' something was clamped. For example, a saved location of (-8, 40) becomes (0, 40).
        If Me.Left < 0 Then
            Me.Left = 0
            FormMoved = True
        End If
        If Me.Top < 0 Then
            Me.Top = 0
            FormMoved = True
        End If
        If FormMoved = True Then
            My.Settings.frmSimulationLocation = Me.Location
            My.Settings.Save()
        End If
    End Sub
    Private Sub SetupFormState()
        ' A saved Minimized state reopens as Normal. A saved Maximized state reopens as a Normal
        ' window at the origin with the default size, which is also written to the setting. Normal
        ' is left as applied.
        If My.Settings.frmSimulationState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        ElseIf My.Settings.frmSimulationState = FormWindowState.Maximized Then
            Me.Left = 0
            Me.Top = 0
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmSimulationSize = Me.Size
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub SaveFormSizeLocState()
        ' Called from FormClosing so the window's last geometry is kept for the next opening.
        SaveFormSize()
        SaveFormLocation()
        SaveFormState()
    End Sub

    Private Sub SaveFormSize()
        ' A zero width or height is replaced by the default size before it is stored.
        If Me.Size.Height = 0 Or Me.Size.Width = 0 Then
            Me.SuspendLayout()
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmSimulationSize = Me.Size
        Else
            My.Settings.frmSimulationSize = Me.Size
        End If
        My.Settings.Save()
    End Sub
    Private Sub SaveFormLocation()
        My.Settings.frmSimulationLocation = Me.Location
        My.Settings.Save()
    End Sub
    Private Sub SaveFormState()
        ' Minimized is stored as Normal, so the form never reopens minimized.
        If Me.WindowState = FormWindowState.Minimized Then
            My.Settings.frmSimulationState = FormWindowState.Normal
        Else
            My.Settings.frmSimulationState = Me.WindowState
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Raises the pending refresh level of each open related form to ReLoad. The greater-than test
    ''' only ever raises a form's level; a pending level ranked above ReLoad in the enum is left in
    ''' place.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus()
        Dim wht As RefreshWhat
        'Make sure if the other forms values are updated that they know to refresh themselves when they are brought to the front.
        'First set the whole thing to 'ReLoad' since anything done to the different tabs might have affected the other tabs.
        wht = RefreshWhat.ReLoad
        If Not (IsNothing(FormRecipe)) Then
            If wht > FormRecipe.RefreshWht Then FormRecipe.RefreshWht = wht
        End If
        wht = RefreshWhat.ReLoad
        If Not (IsNothing(FormCattleGroups)) Then
            If wht > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = wht
        End If
        wht = RefreshWhat.ReLoad
        If Not (IsNothing(FormDaySteps)) Then
            If wht > FormDaySteps.RefreshWht Then FormDaySteps.RefreshWht = wht
        End If

    End Sub
    ''' <summary>
    ''' Runs on both Enter and Activated. It acts on whatever RefreshWht another form left pending,
    ''' then resets it to None, so each request is handled once.
    ''' </summary>
    Private Sub frmRecipesbyGroup_Enter(sender As Object, e As System.EventArgs) Handles Me.Enter, Me.Activated
        'This is here instead of in form activated because this gets triggered when a messagebox closes and the form is re-activated.
        'If the very last value that was entered into a cell in this form as editmode was started and then exited caused the messagebox to come up (outside data], then
        'when the user clicks 'ok', the form is brought back to the front.
        Select Case RefreshWht
            'Nothing to do
            Case RefreshWhat.None
            Case RefreshWhat.ReDraw
                ReDrawForm()
            Case RefreshWhat.ReLoad
                ' ReLoad rebuilds the form through LoadForm, with FormIsReLoading set for the
                ' duration. The active sheet and cell are saved first and restored afterwards, so
                ' the user keeps their place.
                Dim CurSheet As Integer
                Dim CurCol As Integer
                Dim CurRow As Integer
                'store the current values of current cell. this forces a change to the sheet.
                CurSheet = fpsSimulation.ActiveSheetIndex
                CurRow = fpsSimulation.ActiveSheet.ActiveRowIndex
                CurCol = fpsSimulation.ActiveSheet.ActiveColumnIndex
                FormIsReLoading = True
                LoadForm()
                FormIsReLoading = False
                fpsSimulation.ActiveSheet = fpsSimulation.Sheets(CurSheet)
                fpsSimulation.Sheets(CurSheet).SetActiveCell(CurRow, CurCol)
            ' The Selectors level only rebinds the selector combos, with
            ' SelectorCombosBeingUpdated true while that happens.
            Case RefreshWhat.Selectors
                'Load the CattleGroup combobox and set the selectedindex of the combo to the current group.
                SelectorCombosBeingUpdated = True
                InitializeComboBoxValues()
                SelectorCombosBeingUpdated = False
        End Select
        RefreshWht = RefreshWhat.None
        Me.BringToFront()

    End Sub

    Private Sub frmSimulation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveFormSizeLocState()
    End Sub

    ''' <summary>
    ''' Binds the combo to CattleGroups and selects a group. An empty list first gets an "Empty
    ''' Group" dated today, added both to the list and to the database, so there is always a row 0
    ''' to select. If CattleGroups is Nothing, nothing at all happens.
    ''' </summary>
    Private Sub PopulateCattleGroupCombo(ByRef GroupCombo As ComboBox, Optional SelectedValue As Long = -1)
        Dim SelectorRow As Integer
        Dim GroupID As Long
        GroupID = SelectedValue
        If Not (IsNothing(CattleGroups)) Then
            If CattleGroups.Count <= 0 Then
                'Create a FAke one
                Dim CG As New clsCattleGroup(RM.GetString("Empty Group"), Today)
                CattleGroups.Add(CG)
                DBAddCattleGroup(RM.GetString("Empty Group"), Today, CG)
            End If
            ' SelectorCombosBeingUpdated stays true while DataSource and SelectedValue are
            ' assigned, since both can raise selection events on the combo.
            SelectorCombosBeingUpdated = True
            'Bind the Cattle Group ComboBox to the Cattle Groups Collection
            'clear the data source 
            GroupCombo.DataSource = Nothing
            ' Setting DataSource to Nothing first means that rebinding the same list object
            ' reloads the items.
            GroupCombo.DataSource = CattleGroups
            '
            'Define the data that the combobox will display
            '
            GroupCombo.ValueMember = "GroupID"
            GroupCombo.DisplayMember = "NameAndDate"

            ' For example, a SelectedValue of 17 found at index 3 selects row 3. If 17 is absent,
            ' FindIndex returns -1 and row 0 is used. The default of -1 also selects row 0.
            If GroupID > 0 Then
                'Locate the requested group
                SelectorRow = CattleGroups.FindIndex(Function(x) x.GroupID = GroupID)
                If SelectorRow < 0 Or SelectorRow > CattleGroups.Count Then
                    SelectorRow = 0
                End If
            Else
                'This applies when no selection is being sent, such as when the form is first opened.
                'In tis case, the first item in the collection is selected
                SelectorRow = 0
            End If
            'Select the row
            '
            GroupCombo.SelectedValue = CattleGroups(SelectorRow).GroupID
            SelectorCombosBeingUpdated = False
            ' The chosen group is recorded in My.Settings and in CurCattleGroup, so the selection
            ' is saved as well as shown.
            My.Settings.CurrentCattleGroupID = CattleGroups(SelectorRow).GroupID
            My.Settings.CurrentCattleGroupName = CattleGroups(SelectorRow).GroupName
            My.Settings.CurrentCattleGroupArrivalDate = CattleGroups(SelectorRow).GroupArrivalDate
            My.Settings.CurrentCattleGroupSelectedIndex = GroupCombo.SelectedIndex
            CurCattleGroup = CattleGroups(SelectorRow)
            My.Settings.Save()
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern as PopulateCattleGroupCombo, for Economics: it creates a
    ''' placeholder dated DefaultDate when the list is empty, binds by EconID, and falls back to row
    ''' 0.
    ''' </summary>
    Private Sub PopulateEconomicsCombo(ByRef EconCombo As ComboBox, Optional SelectedValue As Long = -1)
        Dim SelectorRow As Integer
        Dim EconID As Long
        EconID = SelectedValue
        If Not (IsNothing(Economics)) Then
            If Economics.Count <= 0 Then
                'Create a FAke one
                Dim CG As New clsEconomics(RM.GetString("Empty Econ"), DefaultDate)
                Economics.Add(CG)
                DBAddEconomics("Empty Economics", DefaultDate, CG)
            End If
            SelectorCombosBeingUpdated = True
            'clear the data source 
            EconCombo.DataSource = Nothing
            EconCombo.DataSource = Economics
            '
            'Define the data that the combobox will display
            '
            EconCombo.ValueMember = "EconID"
            EconCombo.DisplayMember = "NameAndDate"

            If EconID > 0 Then
                'Locate the requested group
                SelectorRow = Economics.FindIndex(Function(x) x.EconID = EconID)
                If SelectorRow < 0 Or SelectorRow > Economics.Count Then
                    SelectorRow = 0
                End If
            Else
                'This applies when no selection is being sent, such as when the form is first opened.
                'In tis case, the first item in the collection is selected
                SelectorRow = 0
            End If
            'Select the row
            '
            EconCombo.SelectedValue = Economics(SelectorRow).EconID
            SelectorCombosBeingUpdated = False
            ' The selected EconID is written to two settings, CurrentEconID and
            ' CurrentEconomicsID.
            My.Settings.CurrentEconID = Economics(SelectorRow).EconID
            My.Settings.CurrentEconomicsID = Economics(SelectorRow).EconID
            My.Settings.CurrentEconomicsName = Economics(SelectorRow).EconName
            My.Settings.CurrentEconomicsSelectedIndex = EconCombo.SelectedIndex
            CurEconomics = Economics(SelectorRow)
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' BeginInvoke queues each reset to run after the current event finishes, clearing any
    ''' highlighted text in the combo edit boxes. It is guarded by IsHandleCreated because
    ''' BeginInvoke needs a window handle.
    ''' </summary>
    Private Sub UnHighlightSelectors()
        If comboCattleGroup.IsHandleCreated Then comboCattleGroup.BeginInvoke(New InvokeDelegate(AddressOf UnHighlightCattleGroupSelector))
        If comboEconomics.IsHandleCreated Then comboEconomics.BeginInvoke(New InvokeDelegate(AddressOf UnHighlightEconomicsSelector))
        If cboEnvironment.IsHandleCreated Then cboEnvironment.BeginInvoke(New InvokeDelegate(AddressOf UnHighlightEnvironmentSelector))
    End Sub
    ''' <summary>
    ''' Sets the selection length to zero, leaving the combo's text unhighlighted; the two methods
    ''' below do the same for their combos.
    ''' </summary>
    Public Sub UnHighlightCattleGroupSelector()
        comboCattleGroup.SelectionLength = 0
    End Sub
    Public Sub UnHighlightEconomicsSelector()
        comboEconomics.SelectionLength = 0
    End Sub
    Public Sub UnHighlightEnvironmentSelector()
        cboEnvironment.SelectionLength = 0
    End Sub


End Class
