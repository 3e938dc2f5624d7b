Imports System.Globalization

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    'In most cases when this form is shown it is simply resurfaced to bring it to the front.
    ' The form is Re-Loaded when the 'Cattle Groups' Ribbon button is clicked (basically always a Groups Refresh)
    ' The form is Redrawn (without re-querying data) when it is needed and we are not Re-Loading the form (e.g. a cell entry) 
    ' RefreshWht dictates what action should occur when the form is resurfaced
    ' 0 = Nothing gets done, simply bring form to front
    ' 1 = Form just comes to the front but we do set Combo boxes to agree with Current Group
    ' 2 = Form will do a ReDraw and then come to the front
    ' 3 = Form will do a Full Load and then come to the front (we save Group combo value and reset it after re-load)
    ' Only the Current Group is Re-Loaded, the other Groups are re-loaded when that Group is set to current

    ''' <summary>
    ''' Handles switching Current Group to previous Cattle Group the user was under prior to current group
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub TSSBCutGroup_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBCutGroup.DropDownItemClicked
        sender.DropDown.Hide()  ' Without this the focus stays on the DropDown after the item is clicked. - Don't know why.
        ' Don't want to cut group if it is the only Cattle Group
        If IsOnlyCattleGroup(CattleGroups.Count) Then Exit Sub

        ' We copy the Cattle Group selected to a local variable because we need DB access
        ' purposes.  We delete the Cattle Group out of the database because we are really
        ' moving it.
        Dim GroupName As String = ""
        Dim ListItemIndex As Integer
        Dim sTemp As String = e.ClickedItem.Text

        Dim GroupArrivalDate As Date = #1/1/1900#
        Dim ParseSuccess As Boolean = ParseCattleGroupNameAndArrivalDate(e.ClickedItem.Text, GroupName, GroupArrivalDate)
        ListItemIndex = GetGroupIndexInList(GroupName, GroupArrivalDate, CattleGroups)

        Dim cgTemp As clsCattleGroup = CattleGroups(ListItemIndex)
        ' The delete call receives the cut group's ID.
        Dim iGroupID As Long = cgTemp.GroupID
        CopiedCG = cgTemp
        ' CurrentCG is saved here because the branches below overwrite it and then use TempCG as
        ' the new previous group.
        TempCG = CurrentCG
        DBDeleteCattleGroup(GroupName, GroupArrivalDate, True, iGroupID)
        ' The group is removed from the list before the checks below. This means
        ' CattleGroups.First further down can never be the group that was cut.
        CattleGroups.Remove(cgTemp)

        TSBPasteGroup.Enabled = True

        ' If the group we cut is the Current Group,
        ' then move the Current to Previous and the current 'Other' Cattle Group to Current
        If cgTemp.GroupID = CurrentCG.GroupID Then
            If cgTemp.GroupID = PreviousCG.GroupID Then
                ' Previous and Current Groups were the same so set both to Temp
                PreviousCG = TempCG
                PreviousCGName = TempCG.GroupName
                PreviousPeriodsCount = TempCG.Periods.Count
                ' This takes CurrentCGCol before CurrentCGCol is reset to CGColsStart a few lines
                ' down.
                PreviousCGCol = CurrentCGCol

                ' Then we handle the current group values.
                If CattleGroups.Count >= 1 Then
                    CurrentCG = CattleGroups.First
                    CurrentCGName = CattleGroups.First.GroupName
                    CurrentPeriodsCount = CattleGroups.First.Periods.Count
                    CurrentCGCol = CGColsStart
                End If
            Else
                ' We make the previous group the current.  That way the user is as close
                ' as possible to where they were.
                CurrentCG = PreviousCG
                CurrentCGName = PreviousCG.GroupName
                CurrentPeriodsCount = PreviousCG.Periods.Count
                CurrentCGCol = PreviousCGCol

                ' Here TempCG is the cut group, because the cut group was the current one.
                PreviousCG = TempCG
                PreviousCGName = TempCG.GroupName
                PreviousPeriodsCount = TempCG.Periods.Count
                PreviousCGCol = CurrentCGCol

            End If
        Else
            If cgTemp.GroupID = PreviousCG.GroupID Then
                ' Because the group that was cut was the previous group, we simply make the current group
                ' into the previous group.
                PreviousCG = CurrentCG
                PreviousCGName = CurrentCG.GroupName
                PreviousPeriodsCount = CurrentCG.Periods.Count
                PreviousCGCol = CurrentCGCol
            End If
        End If

        ' This selects CurrentCG in the combo and saves it to the settings. If the ID is not found
        ' in the list, the first group is used instead.
        PopulateCattleGroupCombo(comboCattleGroup, CurrentCG.GroupID)

        ReDrawForm()

    End Sub

    ''' <summary>
    ''' Creates new group based on Recipe 1 values. If Recipe 1
    ''' is no longer available, displays Message and does not create
    ''' group.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub TSBCreateGroup_Click(sender As System.Object, e As System.EventArgs) Handles TSBCreateGroup.Click
        Dim newRecipe As clsRecipe
        Dim newGroupName As String = ""

        ' At this moment in time the default Recipe doesn't exist.  When it does, when we create a new
        ' Cattle group it should basically be a copy of default recipe with the exception of 
        ' the number of head and the arrival date.

        Try
            ' First throws if Recipes is Nothing or holds no recipe saved in the database (the Recipes
            ' screen's unsaved placeholder has no RecipeID). Any exception here is reported as "no
            ' valid Recipe", and no group is created.
            newRecipe = Recipes.First(Function(r) r.RecipeID > 0)
        Catch ex As Exception
            Dim msg As MsgBoxResult = MsgBox(RM.GetString("No valid Recipe exists in the database.") & vbCrLf & _
                                vbCrLf & RM.GetString("You must create a Recipe before creating a Cattle Group"), _
                                MsgBoxStyle.OkOnly, RM.GetString("No Valid Recipe"))
            Exit Sub
        End Try

        newGroupName = InputBox("Enter New Group Name: ", "Create New Group", newGroupName)
        ' InputBox returns "" on Cancel, so both Cancel and an empty entry stop here. A name made
        ' only of spaces still goes through.
        If newGroupName = "" Then
            Exit Sub
        End If

        ' Add a new group
        Dim current As New clsCattleGroup(newGroupName, Date.Now.ToShortDateString.ToString(CultureInfo.InvariantCulture))
        current.Periods(0).PeriodRecipeName = newRecipe.Name
        current.Periods(0).PeriodRecipe = newRecipe

        ' Defaults must be set first, because the next three lines copy the arrival date, head
        ' count and in-weight from them into period 0.
        current.SetCattleGroupDefaultValues()
        current.Periods(0).PeriodStartDate = current.GroupArrivalDate
        current.Periods(0).PeriodStartNumAnimals = current.NumAnimalsPurchased
        current.Periods(0).PeriodInWeight = current.PurchaseInWeight

        ' Add to CG list, update Selector Combobox and save to database
        CattleGroups.Insert(0, current)
        DBAddCattleGroup(current.GroupName, current.GroupArrivalDate, current)

        ' Set the Cur Cattle group as previous

        PreviousCG = CurrentCG
        PreviousCGName = CurrentCG.GroupName
        PreviousPeriodsCount = CurrentCG.Periods.Count
        PreviousCGCol = CurrentCGCol

        ' Create and set the current cattle group

        CurrentCG = current
        CurrentCGName = current.GroupName
        CurrentPeriodsCount = current.Periods.Count
        CurrentCGCol = CGColsStart

        PopulateCattleGroupCombo(comboCattleGroup, CurrentCG.GroupID)

        ReDrawForm()

    End Sub

    ''' <summary>
    ''' Populates Cattle Group selection combo from existing CattleGroups list
    ''' </summary>
    ''' <remarks>
    ''' Automatically takes First(index = 0) group in Cattle Group list as the selection
    ''' </remarks>
    Private Sub PopulateCattleGroupCombo(ByRef GroupCombo As ComboBox, Optional ByVal SelectedValue As Long = -1)
        If IsNothing(CattleGroups) Then Exit Sub    ' If we do not exit then we generate an error trying to access the none-existing list.
        Dim SelectedIndex As Integer
        ' An empty list gets an 'Empty Group' added both in memory and in the database. After
        ' this, index 0 is always valid for the selection code below.
        If CattleGroups.Count <= 0 Then         ' There is at least one group, but it was empty?
            Dim emptyCG As New clsCattleGroup(RM.GetString("Empty Group"), Today)
            CattleGroups.Add(emptyCG)
            DBAddCattleGroup(RM.GetString("Empty Group"), Today, emptyCG)
        End If

        ' This is set before the DataSource changes, because rebinding raises the combo's
        ' selection events.
        SelectorCombosBeingUpdated = True
        With GroupCombo
            ' Clearing first forces a rebind. Assigning the same list object again would not
            ' refresh the items.
            .DataSource = Nothing
            .DataSource = CattleGroups
            ' Set the DisplayMember property to 
            ' specify which property to display.
            .ValueMember = "GroupID"
            .DisplayMember = "NameAndDate"
            ' The default of -1, or any value of 0 or less, selects the first group.
            If SelectedValue > 0 Then
                SelectedIndex = CattleGroups.FindIndex(Function(grp) grp.GroupID.Equals(SelectedValue))
                If SelectedIndex < 0 Or SelectedIndex > CattleGroups.Count Then SelectedIndex = 0
            Else
                SelectedIndex = 0
            End If
            .SelectedValue = CattleGroups(SelectedIndex).GroupID
        End With
        SelectorCombosBeingUpdated = False

        ' The selection is written to the settings and saved every time, including when it fell
        ' back to index 0.
        My.Settings.CurrentCattleGroupID = CattleGroups(SelectedIndex).GroupID
        My.Settings.CurrentCattleGroupName = CattleGroups(SelectedIndex).GroupName
        My.Settings.CurrentCattleGroupArrivalDate = CattleGroups(SelectedIndex).GroupArrivalDate
        My.Settings.CurrentCattleGroupSelectedIndex = GroupCombo.SelectedIndex
        CurCattleGroup = CattleGroups(SelectedIndex)
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Sets visibility of certain rows depending on whether user is
    ''' in 'Accounting' program or 'Projection' program.
    ''' </summary>
    ''' <remarks>
    ''' This function and IsThisAccountingMode were moved from 
    ''' clsCattleGroupSpread</remarks>
    Private Sub HandleProgramModeRowVisibility()
        Dim rowTag As Object

        ' Accounting Mode rows do not display in 'Projections' and vice versa
        ' For now, Display rows doesn't automatically work because Formulas 
        ' in cells override visibility setting.

        If PeriodsExpanded Then
            For Each row As Row In fpsvCattleGroups.Rows
                rowTag = row.Tag

                If rowTag = "PeriodProjectedDMI" OrElse _
                        rowTag = "PeriodProjectedADG" OrElse _
                        rowTag = "PeriodManualDMIAdj" OrElse _
                        rowTag = "PeriodManualEnvAdj" Then


                    If My.Settings.ProgramMode = "Accounting" Then
                        row.Visible = False
                    Else
                        ' Cell Formula in BaleRingCostDay10 (and GetBaleCostDay10) is overriding this
                        row.Visible = True
                    End If

                ElseIf rowTag = "PeriodInputtedDMI" OrElse rowTag = "PeriodInputtedADG" Then
                    ' We handle PeriodInputtedDMI and PeriodInputtedADG here because they 
                    ' are in the If statement for Projection Mode above instead of being
                    ' handled automatically in the else portion below due to the Accounting
                    '  automation locking.
                    ' These two need to be removed if Accounting Mode 
                    ' locking is removed and InputtedDMI cell is unlocked.

                    If My.Settings.ProgramMode = "Accounting" Then
                        ' Cell Formula in GetDMIDay5 override this
                        row.Visible = True
                    Else
                        ' Cell Formula in GetDMIDay5 override this
                        row.Visible = False
                    End If
                End If

            Next
        End If

        ' Both branches call the same handler. Only the flag value set just before the call
        ' differs.
        If PeriodEnvExpanded Then ' 3 Rows are exposed, so we Call the routine to set the correct mode.
            If My.Settings.ProgramMode = "Accounting" Then
                PeriodEnvExpanded = True
                ExpandPeriodEnv_ButtonClicked()
            Else
                PeriodEnvExpanded = False
                ExpandPeriodEnv_ButtonClicked()
            End If
        End If

        ' Projection switches default to hidden even in project mode to save space on screen,
        ' and they default to visible for accounting because they are needed to change Accounting
        ' values to projected values for cost / animal/ day calculations if the period has not  begun yet.
        If My.Settings.ProgramMode = "Accounting" Then
            ProjectionSwitchesExpanded = False
            ExpandProjectionSwitches_ButtonClicked()
        Else
            If ProjectionSwitchesExpanded Then       ' It is visible so we need to hide it.
                ProjectionSwitchesExpanded = True
                ExpandProjectionSwitches_ButtonClicked()
            Else
                ProjectionSwitchesExpanded = True
                ExpandProjectionSwitches_ButtonClicked()
            End If
        End If

    End Sub

    Private Sub btnRunProjections_Click(sender As System.Object, e As System.EventArgs) Handles btnRunProjections.Click        ' 7/17/2018 Added to allow user to rerun the projections :)
        RunProjections()
        ReDrawForm()

    End Sub
    ''' <summary>
    ''' Runs Projection/Accounting functions for each Period and manually sets Cur/Proj values
    ''' </summary>
    Public Sub RunProjections()
        ' Only an exact "Projection" runs projections. Any other mode value runs accounting.
        If My.Settings.ProgramMode = "Projection" Then
            For Each grp As clsCattleGroup In CattleGroups
                grp.ProgramMode = "Projection"
                CalculateProjections(grp, 0)
            Next
        Else
            For Each grp As clsCattleGroup In CattleGroups
                grp.ProgramMode = "Accounting"
                CalculateAccounting(grp)
            Next
        End If                       ' Now we get ready to reload the form.
        ' Only the current group gets PerformSummaryCalcs here.
        CurrentCG.ProgramMode = My.Settings.ProgramMode
        CurrentCG.PerformSummaryCalcs()
        ' Every tab is marked stale, so each one redraws the next time its sheet tab is clicked.
        SetAllTabsNeedsReDraw(True)
    End Sub

    Public Sub RunAccounting()
        For Each grp As clsCattleGroup In CattleGroups
            grp.ProgramMode = "Accounting"
            Call CalculateAccounting(grp)
        Next
    End Sub

    Private Sub SetRelatedFormsRefreshStatus()

        ' RefreshWht is only ever raised, never lowered, so a higher refresh level that is already
        ' pending is kept.
        Dim RefreshStatus As RefreshWhat = RefreshWhat.ReLoad
        If Not IsNothing(FormSimulation) Then
            If RefreshStatus > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = RefreshStatus
        End If
        RefreshStatus = RefreshWhat.ReLoad
        If Not IsNothing(FormSimulation) Then
            If RefreshStatus > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = RefreshStatus
        End If
        RefreshStatus = RefreshWhat.ReLoad
        If Not IsNothing(FormDaySteps) Then
            If RefreshStatus > FormDaySteps.RefreshWht Then FormDaySteps.RefreshWht = RefreshStatus
        End If

    End Sub

    Private Sub frmCattleGroups_Enter(sender As Object, e As System.EventArgs) Handles Me.Enter, Me.Activated
        Dim TempSheetIndex As Integer
        Dim TempRowIndex As Integer
        Dim TempColIndex As Integer

        ' RefreshWht values: 0 just brings the form forward, 1 resyncs the combo, 2 redraws, and 3
        ' fully reloads.
        Select Case RefreshWht
            Case 0      ' The user pressed the group button but nothing needs to change, so it quickly comes to
                ' the front.

            Case 2      ' Something has changed on this form (i.e. numbers have to be recalculated) and we wish
                ' to redo the numbers, then bring form to the front.
                ReDrawForm()

            Case 3      ' We completely re-load the form
                ' Save the setting of which sheet is showing to redisplay the form in the same state
                TempSheetIndex = fpsCattleGroups.ActiveSheetIndex
                TempRowIndex = fpsCattleGroups.ActiveSheet.ActiveRowIndex
                TempColIndex = fpsCattleGroups.ActiveSheet.ActiveColumnIndex
                ' FormIsReLoading is True only for the duration of LoadForm.
                FormIsReLoading = True
                LoadForm()   ' Reload data for form
                FormIsReLoading = False
                ' Reset the form to the current sheet and cell we were on before re-loading form
                fpsCattleGroups.ActiveSheet = fpsCattleGroups.Sheets(TempSheetIndex)
                fpsCattleGroups.Sheets(TempSheetIndex).SetActiveCell(TempRowIndex, TempColIndex)
                ' Only a report sheet is rebuilt here. The CattleGroups tag has no case in
                ' ReDrawActiveSheetIfReport.
                ReDrawActiveSheetIfReport(CType(fpsCattleGroups.ActiveSheet.Tag, String))
            Case 1      ' We just change the selected value in the combo box to Current to be sure we aren't viewing a different Cattle Group
                ' Used when a different Cattle Group is 'lost' by being paste over or being deleted, but we really didn't care what
                ' Cattle Group we were on.
                SelectorCombosBeingUpdated = True
                InitializeComboBoxValues()   ' We reinitialize the ComboBox so that it has the current Cattle Group name etc.
                SelectorCombosBeingUpdated = False
        End Select

        ' RefreshWht is reset after every case, so the next resurface does nothing unless
        ' something sets it again.
        RefreshWht = 0
        Me.BringToFront()
    End Sub

    Private Sub fpsCattleGroups_SheetTabClick(sender As Object, e As FarPoint.Win.Spread.SheetTabClickEventArgs) Handles fpsCattleGroups.SheetTabClick
        ' We use a variable as a pointer to a sheet rather than a value to make the code easier to read.
        Dim SheetClicked As Integer = e.SheetTabIndex

        ' Sheets are matched by their Tag string. A tab with any other tag, or one not flagged as
        ' stale, is left as it is.
        Select Case CType(fpsCattleGroups.Sheets(SheetClicked).Tag, String)
            Case "CattleGroups"
                If NeedsReDrawCattleGroups Then
                    ReDrawForm()
                End If
            Case "FeedUse"
                If NeedsReDrawFeedUse Then
                    SetupFeedUseSheet()
                End If
            Case "ProfitSummary"
                If NeedsReDrawProfitSummary Then
                    SetupProfitSummarySheet()
                End If
            Case "ProfitProjections"
                If NeedsReDrawProfitProjections Then
                    SetupProfitProjectionSheet()
                End If
            Case "PeriodCosts"
                If NeedsReDrawPeriodCosts Then
                    SetupPeriodCostsSheet()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Passing False clears all five flags at once.
    ''' </summary>
    Private Sub SetAllTabsNeedsReDraw(Optional ByVal NeedsReDraw As Boolean = True)
        NeedsReDrawCattleGroups = NeedsReDraw
        NeedsReDrawFeedUse = NeedsReDraw
        NeedsReDrawProfitSummary = NeedsReDraw
        NeedsReDrawProfitProjections = NeedsReDraw
        NeedsReDrawPeriodCosts = NeedsReDraw

    End Sub

    ''' <summary>
    ''' All four report sheets are rebuilt regardless of their NeedsReDraw flags.
    ''' </summary>
    Private Sub ReDrawReportTabs()
        SetupFeedUseSheet()
        SetupProfitSummarySheet()
        SetupProfitProjectionSheet()
        SetupPeriodCostsSheet()
    End Sub

    Private Sub ReDrawActiveSheetIfReport(ByVal ActiveSheetTag As String)
        Select Case ActiveSheetTag
            Case "FeedUse"
                SetupFeedUseSheet()
            Case "ProfitSummary"
                SetupProfitSummarySheet()
            Case "ProfitProjections"
                SetupProfitProjectionSheet()
            Case "PeriodCosts"
                SetupPeriodCostsSheet()
        End Select

    End Sub


End Class
