Imports FarPoint.Win.Spread

Partial Public Class frmRecipesbyGroup
    Inherits System.Windows.Forms.Form

    Private Sub TSSBRenamePeriod_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBRenamePeriod.DropDownItemClicked
        Dim ClickedPeriodName As String = e.ClickedItem.Text
        Dim ClickedPeriod As clsPeriods = CurrentCG.GetPeriod(ClickedPeriodName)
        Dim NewPeriodName As String = ClickedPeriod.PeriodName

        'First we hide the DropDown.
        sender.DropDown.Hide()

        'No we prompt the user for some input and verify it.
        NewPeriodName = InputBox($"{RM.GetString("Enter a new name for Period")} '{NewPeriodName}'.", RM.GetString("Enter New Period Name"), NewPeriodName)
        ' InputBox returns an empty string on Cancel, so cancelling and entering a blank name both
        ' abort the rename.
        If NewPeriodName = "" Then Exit Sub
        ' The entered name is checked against every period, including the one being renamed, so
        ' keeping the current name prompts again.
        While CurrentCG.Periods.FindIndex(Function(x) x.PeriodName = NewPeriodName) >= 0
            NewPeriodName = InputBox($"{RM.GetString("The Period named")} '{NewPeriodName}' already exists.{vbCrLf}{vbCrLf}{RM.GetString("Enter a new name for the Period.")}", RM.GetString("Enter New Period Name"), NewPeriodName)
            If NewPeriodName = "" Then Exit Sub
        End While

        'Now that we have an approved name, make the change for the Period.
        DBEditPeriod(ClickedPeriod.PeriodName, ClickedPeriod.PeriodStartDate, "PeriodName", NewPeriodName, ClickedPeriod.PeriodID)
        CurrentCG.RenamePeriod(ClickedPeriod.PeriodName, NewPeriodName)

        'Now we redraw the form.
        ReDrawForm()

    End Sub

    Private Sub TSSBRenamePeriod_ButtonClick(sender As Object, e As EventArgs) Handles TSSBRenamePeriod.ButtonClick
        Dim ClickedColumn As Integer = fpsvSimulation.ActiveColumnIndex
        Dim ClickedRow As Integer = fpsvSimulation.ActiveRowIndex

        If ClickedRow >= PeriodRowsStart And ClickedRow <= PeriodRowsExpandedEnd And ClickedColumn >= PeriodColsStart And ClickedColumn <= PeriodColsEnd Then

            ' Period columns map to the Periods list by position: column PeriodColsStart is
            ' Periods(0). With PeriodColsStart = 5, column 7 is Periods(2).
            Dim ClickedPeriod As clsPeriods = CurrentCG.Periods(ClickedColumn - PeriodColsStart)
            Dim NewPeriodName As String = ClickedPeriod.PeriodName

            'No we prompt the user for some input and verify it.
            NewPeriodName = InputBox($"{RM.GetString("Enter a new name for Period")} '{NewPeriodName}'.", RM.GetString("Enter New Period Name"), NewPeriodName)
            If NewPeriodName = "" Then Exit Sub
            While CurrentCG.Periods.FindIndex(Function(x) x.PeriodName = NewPeriodName) >= 0
                NewPeriodName = InputBox($"{RM.GetString("The Period named")} '{NewPeriodName}' already exists.{vbCrLf}{vbCrLf}{RM.GetString("Enter a new name for the Period.")}", RM.GetString("Enter New Period Name"), NewPeriodName)
                If NewPeriodName = "" Then Exit Sub
            End While

            'Now that we have an approved name, make the change for the Period.
            DBEditPeriod(ClickedPeriod.PeriodName, ClickedPeriod.PeriodStartDate, "PeriodName", NewPeriodName, ClickedPeriod.PeriodID)
            CurrentCG.RenamePeriod(ClickedPeriod.PeriodName, NewPeriodName)

            'Now we redraw the form.
            ReDrawForm()
        Else
            'Report to the user that they clicked Rename Period but the active cell is not inside a made period.
            MessageBox.Show("You have clicked 'Rename Period' but your active cell is not located within a Period on the spreadsheet." & vbCrLf & vbCrLf & "If you want to rename a Period, either click on a cell within a Period and try again, or select the Period from the drop down list provided by clicking the down arrow at the right of the 'Rename Period' button.", "No Period Selected for Renaming", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub TSSBCopyPeriod_ButtonClick(sender As Object, e As EventArgs) Handles TSSBCopyPeriod.ButtonClick
        Dim ClickedColumn As Integer = fpsvSimulation.ActiveColumnIndex
        Dim ClickedRow As Integer = fpsvSimulation.ActiveRowIndex

        If ClickedRow >= PeriodRowsStart And ClickedRow <= PeriodRowsExpandedEnd And ClickedColumn >= PeriodColsStart And ClickedColumn <= PeriodColsEnd Then

            ' The period is found by the name shown in the column's first period row, not by its
            ' position in the list.
            Dim ClickedPeriodName As String = fpsvSimulation.Cells(PeriodRowsStart, ClickedColumn).Text
            CopiedPeriod = CurrentCG.GetPeriod(ClickedPeriodName)
            ' Paste is enabled only once CopiedPeriod is set.
            TSBPastePeriod.Enabled = True
        Else
            'Report to the user that they clicked Copy Period but the active cell is not inside a made period.
            MessageBox.Show("You have clicked 'Copy Period' but your active cell is not located within a Period on the spreadsheet." & vbCrLf & vbCrLf & "If you want to Copy a Period, either click on a cell within a Period and try again, or select the Period from the drop down list provided by clicking the down arrow at the right of the 'Copy Period' button.", "No Period Selected for Copying", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub TSSBCopyPeriod_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBCopyPeriod.DropDownItemClicked
        Dim ClickedPeriodName As String = e.ClickedItem.Text
        CopiedPeriod = CurrentCG.GetPeriod(ClickedPeriodName)
        TSBPastePeriod.Enabled = True
    End Sub

    Private Sub TSSBCutPeriod_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBCutPeriod.DropDownItemClicked
        'First we hide the DropDown.
        sender.DropDown.Hide()

        ' A cattle group must keep at least one period, so cutting the only period is refused
        ' before anything is changed.
        If CurrentCG.Periods.Count <= 1 Then
            Dim msg As String = RM.GetString("There must be at least one Period per Cattle Group, so you cannot delete the current Period.") & vbCrLf & vbCrLf & RM.GetString("Instead, either modify this Period, or create a new one before deleting this one.")
            MessageBox.Show(msg, RM.GetString("Cannot Delete Last Period"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            ' The database row is deleted before the in-memory period, while CopiedPeriod still
            ' holds its name and ID. The object stays in CopiedPeriod so the cut period can be
            ' pasted back.
            CopiedPeriod = CurrentCG.GetPeriod(e.ClickedItem.Text)
            DBDeletePeriod(CopiedPeriod.PeriodName, CurrentCG, CopiedPeriod)
            CurrentCG.DeletePeriod(e.ClickedItem.Text)
            TSBPastePeriod.Enabled = True

            'Now that we have made all the changes the user wants, calculate the cattle group and redraw the form.
            CalculateAcctOrProj(CurrentCG)
            ReDrawForm()
        End If
    End Sub

    Private Sub TSSBCutPeriod_ButtonClick(sender As Object, e As EventArgs) Handles TSSBCutPeriod.ButtonClick
        'Verify that we can delete the period with the checks below first
        If CurrentCG.Periods.Count <= 1 Then
            Dim msg As String = RM.GetString("There must be at least one Period per Cattle Group, so you cannot delete the current Period.") & vbCrLf & vbCrLf & RM.GetString("Instead, either modify this Period, or create a new one before deleting this one.")
            MessageBox.Show(msg, RM.GetString("Cannot Delete Last Period"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim ClickedColumn As Integer = fpsvSimulation.ActiveColumnIndex
            Dim ClickedRow As Integer = fpsvSimulation.ActiveRowIndex

            If ClickedRow >= PeriodRowsStart And ClickedRow <= PeriodRowsExpandedEnd And ClickedColumn >= PeriodColsStart And ClickedColumn <= PeriodColsEnd Then

                Dim ClickedPeriodName As String = fpsvSimulation.Cells(PeriodRowsStart, ClickedColumn).Text
                CopiedPeriod = CurrentCG.GetPeriod(ClickedPeriodName)
                DBDeletePeriod(CopiedPeriod.PeriodName, CurrentCG, CopiedPeriod)
                CurrentCG.DeletePeriod(ClickedPeriodName)
                TSBPastePeriod.Enabled = True

                'Now that we have made all the changes the user wants, calculate the cattle group and redraw the form.
                CalculateAcctOrProj(CurrentCG)

                ReDrawForm()
            Else
                'Report to the user that they clicked Cut Period but the active cell is not inside a made period.
                MessageBox.Show("You have clicked 'Cut Period' but your active cell is not located within a Period on the spreadsheet." & vbCrLf & vbCrLf & "If you want to Cut a Period, either click on a cell within the Period and try again, or select the Period from the drop down list provided by clicking the down arrow at the right of the 'Cut Period' button.", "No Period Selected for Cutting", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If
        End If
    End Sub

    ''' <summary>
    ''' CopiedPeriod is read without a check. This relies on TSBPastePeriod only being enabled after
    ''' a copy or cut has set it.
    ''' </summary>
    Private Sub TSBPastePeriod_Click(sender As Object, e As EventArgs) Handles TSBPastePeriod.Click
        'The clsPeriods Overloaded Constructor requires a name to work with. Therefore we give NewPeriodName first value the name from the copied period. That gives us 
        'a starting point for the check below.
        Dim NewPeriodName As String = CopiedPeriod.PeriodName

        ' A copied period always hits this prompt, because its name still exists. A cut period has
        ' already been removed, so it is pasted back under its own name without asking.
        If CurrentCG.PeriodExists(NewPeriodName) Then 'Then we need to ask for a new period name...
            Do
                NewPeriodName = InputBox("A Period with name '" & NewPeriodName & "' already exists." & vbCrLf & vbCrLf & "Please enter a new Period Name: ", "Enter New Period Name", NewPeriodName)
                If NewPeriodName = "" Then
                    fpsSimulation.Focus()
                    Exit Sub
                End If
            Loop While CurrentCG.PeriodExists(NewPeriodName)
        End If

        'Now that we know we have a good Period Name we can paste the Pasted time.
        Dim PastedPeriod As New clsPeriods(CopiedPeriod, NewPeriodName)
        DBAddPeriod(PastedPeriod.PeriodName, PastedPeriod.PeriodStartDate, CurrentCG, PastedPeriod)
        ' The pasted period is appended to the end of Periods, so after the redraw it appears as
        ' the last period column.
        CurrentCG.Periods.Add(PastedPeriod)

        'Now that we have made all the changes the user wants, calculate the cattle group and redraw the form.
        CalculateAcctOrProj(CurrentCG)
        ReDrawForm()

    End Sub

    Private Sub fpsSimulation_Change(sender As Object, e As ChangeEventArgs) Handles fpsSimulation.Change
        'This method handles what happens when the user changes a Cell Value in the Spreadsheet.
        Dim ChangedCol As Integer = e.Column
        Dim ChangedRow As Integer = e.Row
        Dim ChangeRow As FarPoint.Win.Spread.Row = fpsSimulation.ActiveSheet.ActiveRow
        Dim ChangeCol As FarPoint.Win.Spread.Column = fpsSimulation.ActiveSheet.ActiveColumn
        Dim ChangeCell As FarPoint.Win.Spread.Cell = fpsSimulation.ActiveSheet.Cells(ChangedRow, ChangedCol)

        'First for update project, validate that the dates entered in periods are not before cttle group in date.
        If IsInvalidDate(ChangeRow, ChangeCol, ChangeCell) Then
            UndoLastCellEdit = True
            Exit Sub
        End If

        'Note that the validity of the user's input will already have been tested before the sheet updates.
        'Therefore, if the code gets here we assume that the user's input is valid.
        'The If statement blocks catch the various actions that the user might perform. For each 
        'possibility we must establish whether an action is appropriate, and if so call the helper
        'function to handle that action.
        If (ChangedRow >= PeriodRowsStart And ChangedRow <= PeriodRowsExpandedEnd Or ChangedRow >= PeriodEnvRowsStart + 1 And ChangedRow <= PeriodEnvRowsExpandedEnd) And (ChangedCol >= PeriodColsStart And ChangedCol <= PeriodColsEnd) Then
            'User is editing Period details.
            PeriodDataChanged(ChangedRow, ChangedCol)
        ElseIf (ChangedRow >= RecipeRowsStart And ChangedRow <= RecipeRowsExpandedEnd) And (ChangedCol >= PeriodColsStart And ChangedCol <= PeriodColsEnd) Then
            'User is editing Recipe Details.
            RecipeDataChanged(ChangedRow, ChangedCol)
        ElseIf (ChangedRow >= GroupTotalsRowsStart And ChangedRow <= GroupTotalsRowsExpandedEnd) And (ChangedCol >= 1 And ChangedCol <= 3) Then
            'User is either changing what data appears in data region 1, or what summary function is applied to that data and shown in Column 4.
            'The columns that can be edited are columns 1 to 3, which contain data (1) and summary functions (2 & 3).
            CattleGroupDataChanged(ChangedRow, ChangedCol)
        End If

        'Now that we have made all the changes the user wants, update the summary calculations of the cattle group.
        CurrentCG.ProgramMode = My.MySettings.Default.ProgramMode
        CurrentCG.PerformSummaryCalcs()

        SetRelatedFormsRefreshStatus()

    End Sub

    Sub PeriodDataChanged(ByVal ChangedRow As Integer, ByVal ChangedCol As Integer)


        'First we establish what we want to change, the period name and the new value. Note that these values relate to the
        'Period Data rows, where there is one row per detail of the period.
        Dim ChangedDetail As String = fpsvSimulation.Rows(ChangedRow).Tag
        'Note that if we have a situation like diets that are defined as percentages of DM or Asfed, then the user will be editing the 
        'displayed value which is either PerDM or PerAF. In both those cases we will store the value in PeriodDMPerc which may be PerDM
        'or PerAF, depending on the way in which the Recipe is defined.
        If String.IsNullOrEmpty(ChangedDetail) Then
            MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & vbCrLf & vbCrLf & RM.GetString("Any changes will be discarded."), RM.GetString("Cell Not Editable"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Dim ChangedPeriodName As String = CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodName
        Dim ChangedPeriodStartDate As Date = CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodStartDate
        Dim ChangedPeriodID As Int64 = CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodID

        'Now we get the user's value in the Cell the user has changed and we ensure that it is in English and standard units.
        Dim newValue As Object = fpsvSimulation.Cells(ChangedRow, ChangedCol).Value
        Select Case ChangedDetail
            Case "PeriodCoatCondition"
                ' The combo shows translated text. GetEnglishItem maps it back to the English
                ' value that is stored, and Nothing means no match.
                newValue = GetEnglishItem(comboCoatCondCT, newValue)
            Case Else
        End Select
        If IsNothing(newValue) Then Exit Sub

        'Now that we have established what we want to change, we convert the supplied value to English/Standard if required.
        'For example, Wind Speed and Temperature are measured in S.I. units by the user.
        Dim convertedvalue As Object = ConvertValue(ChangedDetail, 2, newValue)
        ' A value that cannot be converted is dropped silently, leaving the period and database
        ' unchanged.
        If IsNothing(convertedvalue) Then Exit Sub

        'Now convert the periods to the new state 
        Dim SetValue = CallByName(CurrentCG.Periods(ChangedCol - PeriodColsStart), ChangedDetail, CallType.Set, convertedvalue)

        'No change the database
        DBEditPeriod(ChangedPeriodName, ChangedPeriodStartDate, ChangedDetail, convertedvalue, ChangedPeriodID)

        'Do any related changes needed
        Select Case ChangedDetail
            Case "PeriodRecipeName"
                'The user has changed the recipe for the Cattle Group. We need to:
                '   a) Change the Recipe Name to the new one.
                '   b) If use of that Recipe is to cascade through the project, then also change the recipe for that period in all following periods in the project.
                'Let's start by adjusting the recipe.
                Dim tmpList As List(Of clsRecipe) = FillRecipes(0, convertedvalue, "GetOneRecipe", DBSortOrder.NameAscending)
                ' No recipe was found under the new name, so the cascade and the redraw are
                ' skipped.
                If tmpList.Count <= 0 Then Exit Sub
                Dim tmpRecipe As clsRecipe = tmpList.First
                CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodRecipe = tmpRecipe
                ' The recipe cascade and the other projection cascades run only in Projection
                ' mode. Start date, head count, days, in weight, death loss and ADG cascade in
                ' either mode.
                If CheckBoxCascadeUpdatePeriods.Checked And My.MySettings.Default.ProgramMode = "Projection" Then
                    CurrentCG.CascadeUpdateProjections(ChangedPeriodName)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodStartDate" 'Since this change does not activate calculations we will not set other forms to refresh.
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodStartDate(ChangedPeriodName, convertedvalue)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodStartNumAnimals" 'Since this change does not activate calculations we will not set other forms to refresh.
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodStartNumAnimals(ChangedPeriodName, convertedvalue)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodDays"
                'In projection mode we want to give the user the option to cascade only if the next period is based on 
                'a projection.
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodDays(My.MySettings.Default.ProgramMode, ChangedPeriodName, convertedvalue)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodInWeight"
                'In projection mode we want to give the user the option to cascade the change through all subsequent Period Weightings
                'if the next period is based on a projection. That is only necessary if DMI Adjustment is set for 'Calculated' for that Period.
                'Otherwise each period that has Calculated DMI Adjustment will recalculate its In Weight based on its first day on feed as required.
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodInWeight(My.MySettings.Default.ProgramMode, ChangedPeriodName, convertedvalue)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodDeathLossPerc" 'Since this change does not activate calculations we will not set other forms to refresh.
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodDeathLossPerc(ChangedPeriodName, convertedvalue)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodInputtedADG"
                'In projection mode we want to give the user the option to cascade the change if the next period is based on a projection.
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CurrentCG.CascadeUpdatePeriodInputtedADG(ChangedPeriodName, convertedvalue)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodBCS9"
                'In projection mode we want to give the user the option to cascade the change if the next period is based on a projection.
                If CheckBoxCascadeUpdatePeriods.Checked And My.MySettings.Default.ProgramMode = "Projection" Then
                    CurrentCG.CascadeUpdateProjections(ChangedPeriodName)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodManualDMIAdj"
                'In projection mode we want to give the user the option to cascade the change if the next period is based on a projection.
                If CheckBoxCascadeUpdatePeriods.Checked And My.MySettings.Default.ProgramMode = "Projection" And CurrentCG.AdjustDMI And Not CurrentCG.JALNENEXIntakeBiasAdjust Then
                    CurrentCG.CascadeUpdateProjections(ChangedPeriodName)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodManualEnvAdj"
                'In projection mode we want to give the user the option to cascade the change if the next period is based on a projection.
                If CheckBoxCascadeUpdatePeriods.Checked And My.MySettings.Default.ProgramMode = "Projection" And CurrentCG.AdjustMaintenance And Not CurrentCG.AutoAdjustMaint Then
                    CurrentCG.CascadeUpdateProjections(ChangedPeriodName)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            ' The closed date is stamped with today's date whether the period is being closed or
            ' reopened. The Exit Sub below skips the redraw, so only the lock state of that column
            ' changes on screen.
            Case "PeriodClosed"
                'Set the Closed Date
                Dim strCloseDate As String = Now.ToShortDateString.ToString(System.Globalization.CultureInfo.InvariantCulture)
                CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodClosedDate = strCloseDate
                DBEditPeriod(ChangedPeriodName, ChangedPeriodStartDate, "PeriodClosedDate", strCloseDate, ChangedPeriodID)
                If convertedvalue = True Then
                    LockPeriod(ChangedCol)
                    LockPeriodEnv(ChangedCol)
                Else
                    UnLockPeriod(ChangedCol)
                    UnLockPeriodEnv(ChangedCol)
                End If
                Exit Sub

            Case "PeriodTemperature"
                'In projection mode we want to give the user the option to cascade the change if the next period is based on a projection.
                If CheckBoxCascadeUpdatePeriods.Checked And My.MySettings.Default.ProgramMode = "Projection" And (CurrentCG.AdjustDMI And CurrentCG.AutoAdjustDMIEnv Or CurrentCG.AdjustMaintenance And CurrentCG.AutoAdjustMaint) Then
                    CurrentCG.CascadeUpdateProjections(ChangedPeriodName)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodWindSpeed", "PeriodCoatCondition", "PeriodHairDepth"
                'In projection mode we want to give the user the option to cascade the change if the next period is based on a projection.
                If CheckBoxCascadeUpdatePeriods.Checked And My.MySettings.Default.ProgramMode = "Projection" And (CurrentCG.AdjustMaintenance And CurrentCG.AutoAdjustMaint) Then
                    CurrentCG.CascadeUpdateProjections(ChangedPeriodName)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

            Case "PeriodMudDepth"
                'In projection mode we want to give the user the option to cascade the change if the next period is based on a projection.
                If CheckBoxCascadeUpdatePeriods.Checked And My.MySettings.Default.ProgramMode = "Projection" And (CurrentCG.AdjustDMI And CurrentCG.AutoAdjustDMIEnv) Then
                    CurrentCG.CascadeUpdateProjections(ChangedPeriodName)
                    DBUpdateCattleGroup(CurrentCG, True)
                End If

        End Select

        'Now that we have made the changes to the data, redraw the Form.
        If (ChangedDetail = "PeriodTemperature" Or ChangedDetail = "PeriodWindSpeed" Or
                ChangedDetail = "PeriodCoatCondition" Or
                ChangedDetail = "PeriodHairDepth" Or ChangedDetail = "PeriodMudDepth") And
                ((CurrentCG.AdjustDMI = False And CurrentCG.AdjustMaintenance = False) Or
                (CurrentCG.AutoAdjustDMIEnv = False And CurrentCG.AutoAdjustMaint = False)) Then
            Exit Sub
        End If
        ReDrawForm()

    End Sub

    Sub RecipeDataChanged(ByVal ChangedRow As Integer, ByVal ChangedCol As Integer)
        'This method handles changes to Recipe Data, either the Recipe Name, or the percentage of any component of the Recipe for that Period.

        'First we establish what detail we want to change and whether it relates to the Recipe Name, the Recipe Component (e.g. corn silage), 
        'or the mix in that recipe for that period.
        'Variable ChangedPeriodName refers to the Period Name being changed. This should be the name of the Period Column being changed.
        'Variable ChangedDetail refers to the detail being changed. This should be the row tag string for the row.
        Dim ChangedDetail As String = fpsvSimulation.Rows(ChangedRow).Tag
        'Note that if we have a situation like diets that are defined as percentages of DM or Asfed, then the user will be editing the 
        'displayed value which is either PerDM or PerAF. In both those cases we will store the value in PeriodDMPerc which may be PerDM
        'or PerAF, depending on the way in which the Recipe is defined.
        'ChangedPeriodName is the name of the Period. ChangedPeriodStartDate is the start date of that Period. We will need the ChangedPeriodStartDate in the event
        'that the user is changing the Name of that Period. Naturally we will need it to find the correct period in the database.
        If String.IsNullOrEmpty(ChangedDetail) Then
            MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & vbCrLf & vbCrLf & RM.GetString("Any changes will be discarded."), RM.GetString("Cell Not Editable"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Dim ChangedPeriod As clsPeriods = CurrentCG.Periods(ChangedCol - PeriodColsStart)
        Dim ChangedPeriodName As String = ChangedPeriod.PeriodName
        Dim ChangedPeriodStartDate As Date = ChangedPeriod.PeriodStartDate
        Dim ChangedPeriodID As Int64 = ChangedPeriod.PeriodID

        Dim ChangedRecipeName As String = ChangedPeriod.PeriodRecipe.Name
        Dim ChangedRecipeID As Int64 = ChangedPeriod.PeriodRecipe.RecipeID
        ' In recipe rows the Tag is the ingredient name, and it is used to find that ingredient's
        ' feed ID in the period's recipe.
        Dim ChangedRecipeFeedID As Int64 = ChangedPeriod.PeriodRecipe.RecipeFeedID(ChangedDetail)


        'Now we get the user's value in the Cell the user has changed and we ensure that it is in English and standard units.
        Dim newValue As Object = fpsvSimulation.Cells(ChangedRow, ChangedCol).Value
        Dim convertedvalue As Object = newValue

        'First check if they changed the Recipe Name. No neeed to check values in that situation. Then it is for periods not recipe.
        If ChangedDetail <> "PeriodRecipeName" Then
            Dim ChangedRecipeItem As String = ChangedDetail
            ' The setting decides which basis the user typed in. The other basis is rederived from
            ' it, with the edited basis taken as totalling 100.
            If My.Settings.RecipeDefinedBy = "perDM" Then
                Dim DMTotal As Single = 100
                ChangedPeriod.PeriodRecipe.perDM(ChangedRecipeItem) = convertedvalue
                Dim asFedTotal As Single = ChangedPeriod.PeriodRecipe.ReDefine_perAF_from_perDM(DMTotal)
                DBEditRecipeperDM(ChangedRecipeID, ChangedRecipeFeedID, convertedvalue)
            Else
                Dim AsFedTotal As Single = 100
                ChangedPeriod.PeriodRecipe.perAsFed(ChangedRecipeItem) = convertedvalue
                Dim DMTotal As Single = ChangedPeriod.PeriodRecipe.ReDefine_perDM_from_perAF(AsFedTotal)
                DBUpdateRecipe(ChangedPeriod.PeriodRecipe)
            End If
        End If
        'First check if they changed the Recipe Name.
        If ChangedDetail = "PeriodRecipeName" Then
            'Change the value in the data
            CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodRecipeName = convertedvalue
            'Now adjust the recipe used in that period and make the change in the database.
            Dim tmpRecipe As clsRecipe = FillRecipes(0, convertedvalue, "GetOneRecipe", DBSortOrder.NameAscending).First
            CurrentCG.Periods(ChangedCol - PeriodColsStart).PeriodRecipe = tmpRecipe
            DBEditPeriod(ChangedPeriodName, ChangedPeriodStartDate, ChangedDetail, convertedvalue, ChangedPeriodID)
            'If CheckBox is set, then we want to cascade the change, at least for the Recipe.
            If CheckBoxCascadeUpdatePeriods.Checked And My.MySettings.Default.ProgramMode = "Projection" Then
                CurrentCG.CascadeUpdateProjections(ChangedPeriodName)
                DBUpdateCattleGroup(CurrentCG, True)
            End If
        End If

        'Load the changed CG from the database so that all the changes immediately show up.
        LoadCattleGroup()

        'Now that we have made the changes to the data, redraw the Form
        ReDrawForm()

    End Sub

End Class
