' Handles edits typed into the cattle groups spreadsheet. Each edited row's Tag names a
' clsCattleGroup property, and the column picks which group in CattleGroups is changed.
' CattleGroupsDataChanged turns combo text back into English items and converts the value. It
' rejects duplicate name/arrival-date pairs and target weights that are not above the in weight.
' It then sets the property by name, saves it, and refreshes periods, totals and desired-weight
' rows as the property requires. EconomicsDataChanged follows the same set-and-save path for
' economics rows with a fixed column offset and raises the EconomicsChanged flag.
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Math

Imports GrapeCity.Win.Spreadsheet
Imports Newtonsoft.Json
Imports System.IO.Compression

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

#Region "   Form Variables  "
#End Region

#Region "   Module Level Variables  "
#End Region

    ''' <summary>
    ''' Validation happens before CallByName, so a rejected edit never reaches the group object or
    ''' the database. The group's old name and arrival date are read first because
    ''' DBEditCattleGroups locates the record by that pair.
    ''' </summary>
    Public Sub CattleGroupsDataChanged(ByVal ChangedRow As Integer, ByVal ChangedCol As Integer)

        Dim AddDataFlag As Boolean

        ' Set the aggregate data
        Dim PropertyName As String = fpsvCattleGroups.Rows(ChangedRow).Tag

        ' An empty row Tag marks a row with no backing property. Exiting here stops the edit
        ' before any object or database update.
        Select Case PropertyName
            Case ""   ' Check for editing a cell that should not be edited.
                Select Case MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & vbCrLf & vbCrLf & _
                                                    RM.GetString("Any changes will be discarded."), _
                                                    RM.GetString("Cell Not Editable"), _
                                                    MessageBoxButtons.OK, _
                                                    MessageBoxIcon.Information, _
                                                    MessageBoxDefaultButton.Button1)
                    Case DialogResult.OK

                        Exit Sub
                End Select

            Case Else

        End Select

        ' Set the property value 
        Dim CattleGroup As clsCattleGroup = CattleGroups(ChangedCol - CGColsStart)
        ' These are captured before the property is set, so they still hold the pre-edit key when
        ' the database is updated and when the combo is reselected.
        Dim GroupName As String = CattleGroup.GroupName
        Dim GroupArrivalDate As Date = CattleGroup.GroupArrivalDate
        Dim GroupID As Long = CattleGroup.GroupID

        ' Combo cells show localized text, so the three combo-backed properties are mapped back to
        ' their English items before conversion. When no item is returned, the method exits with
        ' nothing changed.
        Dim EnteredValue As Object = fpsvCattleGroups.Cells(ChangedRow, ChangedCol).Value
        Select Case PropertyName
            Case "FrameSize"
                EnteredValue = GetEnglishItem(comboFrameSizeCT, EnteredValue)

            Case "BreedType"
                EnteredValue = GetEnglishItem(comboBreedTypeCT, EnteredValue)

            Case "Sex"
                EnteredValue = GetEnglishItem(comboSexCT, EnteredValue)

            Case Else

        End Select


        If IsNothing(EnteredValue) Then Exit Sub


        ' ConvertedValue is what gets stored and compared with stored properties such as
        ' PurchaseInWeight. The weight message below passes 1 instead of 2 to get a value for
        ' display. Nothing returned means the edit is dropped.
        Dim ConvertedValue As Object = ConvertValue(PropertyName, 2, EnteredValue)
        If IsNothing(ConvertedValue) Then Exit Sub

        ' Check for Group name or arrival date existing already
        Select Case PropertyName
            Case "GroupName"
                ' The search runs over every group, the edited one included. With groups "Pen A"
                ' and "Pen B" sharing an arrival date, renaming "Pen B" to "Pen A" finds index 0
                ' and is refused. Re-entering a group's own current name also matches itself and
                ' is refused.
                Dim itemindex As Integer = CattleGroups.FindIndex(Function(Group As clsCattleGroup) Group.GroupName = CStr(EnteredValue) AndAlso Group.GroupArrivalDate = GroupArrivalDate)

                ' The combination exists 
                If itemindex >= 0 Then
                    Select Case MessageBox.Show(RM.GetString("You changed the Cattle Group Name, And that Group Name And Arrival Date combination already exists.") & vbCrLf & vbCrLf & _
                            "The Cattle Group Name Is '" & EnteredValue & "'" & vbCrLf & _
                            "The Cattle Group Arrival Date is '" & GroupArrivalDate & "'" & vbCrLf & vbCrLf & _
                            "Please try again.", _
                            "Invalid Group Name Entered", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1)
                        Case DialogResult.OK
                            ' The cell is put back to the name captured before the edit, and the
                            ' method exits before the object or the database is touched.
                            fpsvCattleGroups.Cells(ChangedRow, ChangedCol).Value = GroupName
                            Exit Sub
                    End Select
                End If

            Case "GroupArrivalDate"
                Try
                    If Not IsDate(EnteredValue) Then
                    End If
                Catch ex As Exception
                End Try


                ' AV-405; check for Group name and date combination entered already exists
                '----------------------------------------------------------------------------
                Dim itemindex As Integer = CattleGroups.FindIndex(Function(Group As clsCattleGroup) Group.GroupName = GroupName AndAlso Group.GroupArrivalDate = CDate(EnteredValue))

                ' The combination exists 
                If itemindex >= 0 Then
                    Select Case MessageBox.Show(RM.GetString("You changed the Cattle Group Arrival Date, and that Group Name and Arrival Date combination already exists.") & vbCrLf & vbCrLf & _
                            "The Cattle Group Name is '" & GroupName & "'" & vbCrLf & _
                            "The Cattle Group Arrival Date is '" & EnteredValue & "'" & vbCrLf & vbCrLf & _
                            "Please try again.", _
                            "Invalid Group Arrival Date Entered", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1)
                        Case DialogResult.OK
                            ' The original arrival date is written back into the cell, so the grid
                            ' again matches the unchanged group.
                            fpsvCattleGroups.Cells(ChangedRow, ChangedCol).Value = GroupArrivalDate
                            Exit Sub
                    End Select
                End If

            ' An equal value is refused as well, because the check uses less-than-or-equal. For
            ' example, an entry equal to the stored in weight fails just as a smaller one does.
            Case "SaleOutWeight"
                ' AV-481 and AV-406; check that the target finished weight is greater than the in weight
                '------------------------------------------------------------------------------------------
                If ConvertedValue <= CattleGroup.PurchaseInWeight Then
                    Dim TargetFinWtString As String = Format(EnteredValue, "0")
                    ' The stored in weight is converted back for display so that both numbers in
                    ' the message appear in the same unit that kgORlbs names.
                    Dim InWeightString As String = Format(ConvertValue("PurchaseInWeight", 1, CattleGroup.PurchaseInWeight), "0")
                    Select Case MessageBox.Show(RM.GetString("The value you entered for the Target Finished Weight:") & vbCrLf & vbCrLf & _
                                                vbTab & TargetFinWtString & " (" & kgORlbs() & ")" & vbCrLf & vbCrLf & _
                                                RM.GetString("is less than or equal to the In Weight:") & vbCrLf & vbCrLf & _
                                                vbTab & InWeightString & " (" & kgORlbs() & ")" & vbCrLf & vbCrLf & _
                                                RM.GetString("Please try again."), _
                                                RM.GetString("Invalid Target Finished Weight Entered"), _
                                                MessageBoxButtons.OK, _
                                                MessageBoxIcon.Exclamation, _
                                                MessageBoxDefaultButton.Button1)
                        Case DialogResult.OK
                            ' The cell is reset from the group's current stored SaleOutWeight,
                            ' formatted for display, which discards the rejected entry.
                            fpsvCattleGroups.Cells(ChangedRow, ChangedCol).Value = DisplayWeight(CattleGroup.SaleOutWeight)
                            Exit Sub
                    End Select
                End If
            Case Else         ' All others
        End Select

        ' The row Tag must match a writable property name on clsCattleGroup exactly, otherwise
        ' this late-bound set fails at run time.
        Dim returnvalue As Object = CallByName(CattleGroup, PropertyName, CallType.Set, ConvertedValue)


        ' Update the database.
        DBEditCattleGroups(GroupName, GroupArrivalDate, PropertyName, ConvertedValue)

        ' Do anything else needed with the inputted data
        Select Case PropertyName

            ' A rename is also shown in the group-totals header row of the same column and copied
            ' into every period. The whole group is then saved, and the combo is rebuilt and
            ' reselected by GroupID, which does not change with the name.
            Case "GroupName"
                fpsvCattleGroups.Cells(GroupTotalsRowsStart, ChangedCol).Text = EnteredValue
                CattleGroup.UpdateGroupNameInPeriods(EnteredValue)
                DBUpdateCattleGroup(CattleGroup, True)
                PopulateCattleGroupCombo(comboCattleGroup, GroupID)

            Case "GroupArrivalDate"
                ' The first period always starts on the arrival date. Later periods move only when
                ' cascading is checked, and only then is the whole group saved. Otherwise only the
                ' single field written by DBEditCattleGroups is stored.
                CattleGroup.Periods.First.PeriodStartDate = ConvertedValue
                CattleGroup.UpdateGroupArrivalDateInPeriods(ConvertedValue)

                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CattleGroup.CascadeUpdatePeriodStartDate(CattleGroup.Periods.First.PeriodName, ConvertedValue)
                    DBUpdateCattleGroup(CattleGroup, True)

                End If

                ReDrawPeriods()
                ReDrawGroupTotals()
                ReDrawDesiredWeight()
                PopulateCattleGroupCombo(comboCattleGroup, GroupID)

            ' The purchase count becomes the first period's starting head count. Cascading carries
            ' it forward through the following periods.
            Case "NumAnimalsPurchased"
                CattleGroup.Periods.First.PeriodStartNumAnimals = ConvertedValue

                ' Cascade update starting with the second period.
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CattleGroup.CascadeUpdatePeriodStartNumAnimals(CattleGroup.Periods.First.PeriodName, ConvertedValue)
                    DBUpdateCattleGroup(CattleGroup, True)

                End If

                ReDrawPeriods()
                ReDrawGroupTotals()

            ' ProgramMode is passed along because the cascade for in weight depends on the mode.
            Case "PurchaseInWeight"
                CattleGroup.Periods.First.PeriodInWeight = ConvertedValue
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CattleGroup.CascadeUpdatePeriodInWeight(My.Settings.ProgramMode, CattleGroup.Periods.First.PeriodName, ConvertedValue)
                    DBUpdateCattleGroup(CattleGroup, True)

                End If
                ' Update display
                ReDrawPeriods()
                ReDrawGroupTotals()
                ReDrawDesiredWeight()

            Case "PurchaseInAgeDays"
                CattleGroup.Periods.First.PurchaseInAgeDays = ConvertedValue
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    CattleGroup.CascadeUpdatePurchaseInAgeDays(My.Settings.ProgramMode, ConvertedValue)
                    DBUpdateCattleGroup(CattleGroup, True)

                End If

                ReDrawPeriods()
                ReDrawGroupTotals()
                ReDrawDesiredWeight()

            Case "PurchaseInBCS9"
                CattleGroup.Periods.First.PeriodBCS9 = ConvertedValue
                ' Body condition only feeds projections, so the periods are recalculated only with
                ' cascading on and in Projection mode. Otherwise only the first period's value
                ' changes.
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" Then
                    CattleGroup.CascadeUpdateProjections(CattleGroup.Periods.First.PeriodName)
                    DBUpdateCattleGroup(CattleGroup, True)
                    ReDrawPeriods()
                    ReDrawGroupTotals()
                    ReDrawDesiredWeight()
                End If
            ' These properties affect only the totals, so no period recalculation is needed.
            Case "PurchaseInShrink", "NumImplants", "SalePercentChoice", "SaleOutShrink"
                ReDrawGroupTotals()

            Case "SaleOutWeight"
                ' Both desired-weight rows receive the value as entered, not the converted one, so
                ' they show the same units as the edited cell.
                fpsvCattleGroups.Cells(DesiredWeightRowA, ChangedCol).Value = EnteredValue
                fpsvCattleGroups.Cells(DesiredWeightRowB, ChangedCol).Value = EnteredValue
                If CheckBoxCascadeUpdatePeriods.Checked Then
                    HandleAutoAdjustPeriodsForDesiredWeight(CattleGroup)
                End If

            Case "FrameSize", "Sex", "BreedType"
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" Then
                    CattleGroup.CascadeUpdateProjections(CattleGroup.Periods.First.PeriodName)
                    DBUpdateCattleGroup(CattleGroup, True)
                    ReDrawPeriods()
                    ReDrawGroupTotals()
                    ReDrawDesiredWeight()
                End If
            ' Editing either switch sets AdjustMaintenance to True. Projections are recomputed
            ' only under cascade in Projection mode, and the switch cells of this column are
            ' always refreshed.
            Case "AdjustDMI", "AutoAdjustMaint"

                CattleGroup.AdjustMaintenance = True
                CattleGroup.AdjustMaintenance = True
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" Then
                    CattleGroup.CascadeUpdateProjections(CattleGroup.Periods.First.PeriodName)
                    DBUpdateCattleGroup(CattleGroup, True)
                    ReDrawPeriods()
                    ReDrawGroupTotals()
                    ReDrawDesiredWeight()
                End If
                SetupProjSwitchCells(ChangedCol)

            Case "JALNENEXIntakeBiasAdjust", "AutoAdjustDMIEnv"
                ' The intake settings matter only when AdjustDMI is on, so the projections are
                ' left alone otherwise.
                If CheckBoxCascadeUpdatePeriods.Checked And My.Settings.ProgramMode = "Projection" And CattleGroup.AdjustDMI Then
                    CattleGroup.CascadeUpdateProjections(CattleGroup.Periods.First.PeriodName)
                    DBUpdateCattleGroup(CattleGroup, True)
                    ReDrawPeriods()
                    ReDrawGroupTotals()
                    ReDrawDesiredWeight()
                End If
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Applies an edit from an economics row. There is no combo mapping and no duplicate or weight
    ''' check. The value is converted, set on the group by name, saved, flagged through
    ''' EconomicsChanged, and followed by a redraw of the totals.
    ''' </summary>
    Public Sub EconomicsDataChanged(ByVal ChangedRow As Integer, ByVal ChangedCol As Integer)
        ' Set the aggregate data
        Dim PropertyName As String = fpsvCattleGroups.Rows(ChangedRow).Tag
        Dim EnteredValue As Object
        Dim ConvertedValue As Object

        Select Case PropertyName
            Case ""   ' Check for editing a cell that should not be edited.
                Select Case MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & vbCrLf & vbCrLf & _
                                                    RM.GetString("Any changes will be discarded."), _
                                                    RM.GetString("Cell Not Editable"), _
                                                    MessageBoxButtons.OK, _
                                                    MessageBoxIcon.Information, _
                                                    MessageBoxDefaultButton.Button1)
                    Case DialogResult.OK

                        Exit Sub
                End Select


            Case Else

                ' Economics columns map to groups with a fixed offset of 1 instead of CGColsStart.
                ' For example, column 3 edits CattleGroups(2).
                Dim CattleGroup As clsCattleGroup = CattleGroups(ChangedCol - 1)
                Dim GroupName As String = CattleGroup.GroupName
                Dim GroupArrivalDate As Date = CattleGroup.GroupArrivalDate

                ' Set the property value 
                EnteredValue = fpsvCattleGroups.Cells(ChangedRow, ChangedCol).Value
                ConvertedValue = ConvertValue(PropertyName, 2, EnteredValue)
                ' A value that fails conversion leaves the group, the database and the
                ' EconomicsChanged flag untouched.
                If IsNothing(ConvertedValue) Then Exit Sub

                ' As with the cattle-group edits, the row Tag has to match a writable
                ' clsCattleGroup property name exactly.
                Dim returnvalue As Object = CallByName(CattleGroup, PropertyName, CallType.Set, ConvertedValue)

                ' Update the database.
                DBEditCattleGroups(GroupName, GroupArrivalDate, PropertyName, ConvertedValue)

                ' Set the flag that the economics have changed.
                EconomicsChanged = True

                ' Redraw the group totals
                ReDrawGroupTotals()
        End Select

    End Sub

End Class
