' Builds and fills two row blocks of the fpsvCattleGroups spread: group totals and target finished
' weight. Each block has one data column per cattle group, starting at CGColsStart. The header
' routines write a label into row-header column 0 and a unit string into column 1, and
' SetupDesiredWeightCellTypes sets the editor and lock state row by row. The populate routines
' walk CattleGroups, give each group the saved program mode and write its calculated figures.
' Header and populate routines both step one row per item from the block's start row, so their
' item orders must stay in step. The click handler and the startup routine toggle blocks by their
' first row.
Imports FarPoint.Win.Spread

Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the group-totals labels from GroupTotalsRowsStart down, 35 rows in all: a title at
    ''' offset 0, fourteen summary rows at offsets 1 to 14, a "Costs and Incomes" title at offset
    ''' 15, and nineteen money rows at offsets 16 to 34. Column 1 of the row header holds the unit
    ''' text, or an empty string where the row has none. PopulateGroupTotalsRows writes values at
    ''' these same offsets, so a row added or moved here must be added or moved there too.
    ''' </summary>
    Private Sub SetupGroupTotalsRowHeaders()
        Dim col As Integer = 0
        Dim rowindx As Integer = GroupTotalsRowsStart
        With fpsvCattleGroups.RowHeader
            ' Block title row; it stays visible and carries the expand button set at the end of
            ' this routine.
            .Cells(rowindx, col).Value = RM.GetString("Group Totals")
            .Cells(rowindx, col).Font = My.Settings.ProgramFontEmphatic
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1
            ' Net Income appears twice in this block, here in the summary and again at offset 29
            ' among the money rows; the values come from the same CalcNetIncome call.
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Net Income")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Number of Periods")
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Start Date")
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Start Head")
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Purchase Weight")
            ' Weight units come from kgORlbs() each time the headers are built, so a change of
            ' unit system shows only after this routine runs again.
            .Cells(rowindx, col + 1).Value = "(" & kgORlbs() & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("In Weight (Shrunk)")
            .Cells(rowindx, col + 1).Value = "(" & kgORlbs() & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("End Date")
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("End Head")
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Out Weight")
            .Cells(rowindx, col + 1).Value = "(" & kgORlbs() & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Sale Weight (Shrunk)")
            .Cells(rowindx, col + 1).Value = "(" & kgORlbs() & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Days in Periods")
            .Cells(rowindx, col + 1).Value = "(" & RM.GetString("days") & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Days To Target Finished Wt")
            .Cells(rowindx, col + 1).Value = "(" & RM.GetString("days") & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Deaths")
            .Cells(rowindx, col + 1).Value = "(" & RM.GetString("head") & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Gain")
            .Cells(rowindx, col + 1).Value = "(" & kgORlbs() & ")"

            rowindx = rowindx + 1
            ' Second emphatic title inside the same block; the populate routine puts an empty text
            ' cell under it in every group column.
            .Cells(rowindx, col).Value = RM.GetString("Costs and Incomes")
            .Cells(rowindx, col).Font = My.Settings.ProgramFontEmphatic
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Animal Purchase Cost")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Trucking In Fee")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Processing In Fee")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Implant Cost")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Feed Cost")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Int on Feed")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Int on Non-Feed Oper")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Int on Animals")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Yardage")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Sales Cost")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Trucking Out Fee")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Cost")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Sales Income")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Net Income")
            .Cells(rowindx, col + 1).Value = CurrencyUnits

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Net Income per Head Sold")
            ' From here to the end the units are per head or per hundred-weight unit (ckgORcwt).
            ' These five rows are the ones PopulateGroupTotalsRows formats with two decimals
            ' instead of none.
            .Cells(rowindx, col + 1).Value = "(" & CurrencySymbol & "/" & RM.GetString("hd") & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Breakeven Purchase Price")
            .Cells(rowindx, col + 1).Value = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Breakeven Avg Sale Price")
            .Cells(rowindx, col + 1).Value = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Feed Cost of Gain")
            .Cells(rowindx, col + 1).Value = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Cost of Gain")
            .Cells(rowindx, col + 1).Value = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"

        End With

        ' Puts the expand button on the block's first row in sheet column 0.
        ' fpsCattleGroups_ButtonClicked recognises a click here only by comparing the row with
        ' GroupTotalsRowsStart.
        Me.fpsvCattleGroups.Cells(GroupTotalsRowsStart, 0).CellType = btnExpandGroupTotalsCT

    End Sub

    ''' <summary>
    ''' Writes the seven target-finished-weight labels, a title at offset 0 and six value rows at
    ''' offsets 1 to 6, from DesiredWeightRowsStart. The order must match
    ''' SetupDesiredWeightCellTypes and PopulateDesiredWeightRows.
    ''' </summary>
    Private Sub SetupDesiredWeightRowHeaders()
        Dim col As Integer = 0
        Dim rowindx As Integer = DesiredWeightRowsStart
        With fpsvCattleGroups.RowHeader
            .Cells(rowindx, col).Value = RM.GetString("Target Finished Weight")
            .Cells(rowindx, col).Font = My.Settings.ProgramFontEmphatic
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1
            ' The one input row of this block; its unit follows kgORlbs() like the other weight
            ' rows.
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Target Finished Wt (Full)")
            .Cells(rowindx, col + 1).Value = "(" & kgORlbs() & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Total Days in Periods")
            .Cells(rowindx, col + 1).Value = "(" & RM.GetString("days") & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Days To Target Finished Wt")
            .Cells(rowindx, col + 1).Value = "(" & RM.GetString("days") & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Date of Target Finished Wt")
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Age at Target Finished Wt")
            .Cells(rowindx, col + 1).Value = "(" & RM.GetString("days") & ")"

            rowindx = rowindx + 1
            .Cells(rowindx, col).Value = RowHeaderIndentStr & RM.GetString("Period of Target Finished Wt")
            .Cells(rowindx, col + 1).Value = ""

            rowindx = rowindx + 1

        End With

        ' Expand button for this block, matched by DesiredWeightRowsStart in the click handler.
        Me.fpsvCattleGroups.Cells(DesiredWeightRowsStart, 0).CellType = btnExpandDesiredWeightCT

    End Sub

    ''' <summary>
    ''' Gives whole rows of the target-weight block their cell types, so later value writes only
    ''' need to set Value. Offsets 0 and 1 are left unlocked and the five computed rows at offsets 2
    ''' to 6 are locked. PopulateDesiredWeightRows relies on these types for every row where it does
    ''' not switch the type itself.
    ''' </summary>
    Private Sub SetupDesiredWeightCellTypes()
        With Me.fpsvCattleGroups
            Dim RowIndx As Integer

            RowIndx = DesiredWeightRowsStart
            .Rows(RowIndx).CellType = GeneralTextCT
            .Rows(RowIndx).Locked = False

            RowIndx = RowIndx + 1
            ' Target weight uses SaleOutWeightCT and is unlocked, so a user can type the desired
            ' finished weight here.
            .Rows(RowIndx).CellType = SaleOutWeightCT
            .Rows(RowIndx).Locked = False

            RowIndx = RowIndx + 1
            ' Days, date, age and period rows are derived values and are locked against editing.
            .Rows(RowIndx).CellType = GeneralDecimal0CT
            .Rows(RowIndx).Locked = True

            RowIndx = RowIndx + 1
            .Rows(RowIndx).CellType = GeneralDecimal0CT
            .Rows(RowIndx).Locked = True

            RowIndx = RowIndx + 1
            .Rows(RowIndx).CellType = GeneralCellAsDateCT
            .Rows(RowIndx).Locked = True

            RowIndx = RowIndx + 1
            .Rows(RowIndx).CellType = GeneralDecimal0CT
            .Rows(RowIndx).Locked = True

            RowIndx = RowIndx + 1
            .Rows(RowIndx).CellType = GeneralTextCT
            .Rows(RowIndx).Locked = True

            RowIndx = RowIndx + 1
        End With

    End Sub

    ' Populate the group totals row values. Only pass in the cut or cow-calf group and the totals
    ' code will handle the rest. The GroupTotals sheet doesn't have a label for "Totals" row because it
    ' is merged with the label for each column below "Totals"
    Private Sub PopulateGroupTotalsRows(ByVal CurrCG As clsCattleGroup)
        ' Starts one column left of CGColsStart because the loop increments before writing. With
        ' CGColsStart = 2 and three groups, the groups land in columns 2, 3 and 4, in CattleGroups
        ' order.
        Dim Col As Integer = CGColsStart - 1
        Dim RowIndx As Integer = GroupTotalsRowsStart

        ' 0.4.18 New Padding object for the Currency2CT fpsGroupTotals sheet. Increases the right padding.
        Dim paddingSmall As CellPadding
        paddingSmall = New CellPadding()
        paddingSmall.Right = 10

        ' 0.4.18 New Padding object for the Currency0CT fpsGroupTotals sheet. Increases the right padding.
        Dim paddingBig As CellPadding
        paddingBig = New CellPadding()
        paddingBig.Right = 26

        Dim tmpProgramMode As String
        ' An empty ProgramMode setting falls back to "Accounting"; PopulateDesiredWeightRows
        ' repeats the same rule.
        If String.IsNullOrEmpty(My.Settings.ProgramMode) Then
            tmpProgramMode = "Accounting"
        Else
            tmpProgramMode = My.Settings.ProgramMode
        End If

        With fpsvCattleGroups

            ' Writes a full column for every group in CattleGroups, resetting RowIndx to the block
            ' start for each one.
            For Each CCG As clsCattleGroup In CattleGroups

                ' Every group gets the same mode, and it is set before PerformSummaryCalcs so the
                ' sums below reflect it.
                CCG.ProgramMode = tmpProgramMode
                ' Brings the periods' mode and the summed totals of every group, not only the
                ' current one, in line with the mode before they are shown.
                CCG.PerformSummaryCalcs()

                Col = Col + 1
                RowIndx = GroupTotalsRowsStart
                ' The group name fills the title row of each column, where the row header shows
                ' the block title.
                .Cells(RowIndx, Col).Value = CCG.GroupName
                .Cells(RowIndx, Col).Font = My.Settings.ProgramFontEmphatic
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                ' This summary net income uses two decimals, while the same figure at offset 29
                ' uses the zero-decimal currency type.
                .Cells(RowIndx, Col).CellType = CurrencyNoSymbol2CT
                .Cells(RowIndx, Col).Value = CCG.CalcNetIncome
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = GeneralDecimal0CT
                ' Number of periods is the raw Periods.Count, so a group with no periods shows 0.
                .Cells(RowIndx, Col).Value = CCG.Periods.Count
                .Cells(RowIndx, Col).Locked = True


                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = GeneralCellAsDateCT
                .Cells(RowIndx, Col).Value = CCG.CalcFirstPeriodStartDate
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = NumAnimalsPurchasedCT
                .Cells(RowIndx, Col).Value = CCG.CalcFirstPeriodStartNumAnimals
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = PurchaseInWeightCT
                ' Both purchase-side weights pass through ConvertValue with the "PurchaseInWeight"
                ' key. The out weights and gain below pass through DisplayWeight instead.
                .Cells(RowIndx, Col).Value =
                            ConvertValue("PurchaseInWeight", 1, CCG.CalcPurchaseWeight)

                .Cells(RowIndx, Col).Locked = True


                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = PurchaseInWeightCT
                ' The shrunk in weight is read from the stored PurchaseInWeight property rather
                ' than a Calc method.
                .Cells(RowIndx, Col).Value =
                            ConvertValue("PurchaseInWeight", 1, CCG.PurchaseInWeight)

                .Cells(RowIndx, Col).Locked = True


                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = GeneralCellAsDateCT
                .Cells(RowIndx, Col).Value = CCG.CalcLastPeriodEndDate
                .Cells(RowIndx, Col).Locked = True


                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = NumAnimalsSoldCT
                .Cells(RowIndx, Col).Value = CCG.CalcLastPeriodEndNumAnimals
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = SaleOutWeightCT
                .Cells(RowIndx, Col).Value = DisplayWeight(CCG.CalcLastPeriodOutWeight)
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = SaleOutWeightCT
                .Cells(RowIndx, Col).Value = DisplayWeight(CCG.CalcShrunkOutWeight)
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = GeneralDecimal0CT
                .Cells(RowIndx, Col).Value = CCG.CalcTtlDaysInPeriods
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                ' shows the desired weight number, and a note if the desired weight hasn't been achieved
                ' 0.6.49 if desired wt unknown set cell type to text
                If CCG.CalcTtlDaysToDesiredWeight < 0 Then
                    .Cells(RowIndx, Col).CellType = GeneralTextCT
                    .Cells(RowIndx, Col).Value = RM.GetString("Not Reached")
                Else
                    .Cells(RowIndx, Col).CellType = GeneralDecimal0CT
                    .Cells(RowIndx, Col).Value = CCG.CalcTtlDaysToDesiredWeight
                End If
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = GeneralDecimal0CT
                .Cells(RowIndx, Col).Value = CCG.CalcTtlNumAnimalsDied
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).CellType = GeneralDecimal0CT
                ' Total gain is converted for display but shown with the zero-decimal general type
                ' rather than a weight type.
                .Cells(RowIndx, Col).Value = DisplayWeight(CCG.CalcTtlGain)
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                ' Offset 15, under the "Costs and Incomes" title, gets an empty text cell.
                .Cells(RowIndx, Col).CellType = GeneralTextCT
                .Cells(RowIndx, Col).Value = ""

                ' totals costs and incomes section
                GrpTtlsLargeCrncyRowStart = RowIndx + 1
                GrpTtlsSmallCrncyRowStart = RowIndx + 15
                ' Formats offsets 16 to 29 (purchase cost through the second net income) as whole
                ' currency with the larger right padding. The value writes that follow keep these
                ' types.
                For i As Integer = 1 To 14
                    .Cells(RowIndx + i, Col).CellType = CurrencyNoSymbol0CT
                    .Cells(RowIndx + i, Col).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(RowIndx + i, Col).CellPadding = paddingBig
                    .Cells(RowIndx + i, Col).Locked = True
                Next
                ' Formats offsets 30 to 34 (net income per head through total cost of gain) with
                ' two decimals and the smaller padding. These offsets match the five per-head and
                ' per-weight rows in the header routine.
                For i As Integer = 15 To 19
                    .Cells(RowIndx + i, Col).CellType = CurrencyNoSymbol2CT
                    .Cells(RowIndx + i, Col).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(RowIndx + i, Col).CellPadding = paddingSmall
                    .Cells(RowIndx + i, Col).Locked = True
                Next
                ' cost items
                RowIndx = RowIndx + 1
                ' Offsets 16 to 26 are the eleven cost items, written in the header order; each
                ' only sets Value because the band loops already chose the type.
                .Cells(RowIndx, Col).Value = CCG.CalcTtlPurchasePrice
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlTruckingInFee
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlProcessingInFee
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlImplantCost
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlFeedCost
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlIntOnFeed
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlIntOnOperations
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlIntOnAnimals
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlYardage
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlSalesCost
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlTruckingOutFee
                .Cells(RowIndx, Col).Locked = True


                ' total cost
                RowIndx = RowIndx + 1
                ' Offset 27.
                .Cells(RowIndx, Col).Value = CCG.CalcTtlCost
                .Cells(RowIndx, Col).Locked = True

                ' total sales income
                RowIndx = RowIndx + 1
                ' GrpTtlsTotalSaleRow records the total-sales-income row (offset 28), again the
                ' same value on every pass.
                GrpTtlsTotalSaleRow = RowIndx
                .Cells(RowIndx, Col).Value = CCG.CalcTtlSalePrice
                .Cells(RowIndx, Col).Locked = True

                ' new net income
                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcNetIncome
                .Cells(RowIndx, Col).Locked = True

                ' 0.6.09
                RowIndx = RowIndx + 1
                ' Per-head net income is written unconverted; the next four figures are per-weight
                ' and go through DisplayPerWeight.
                .Cells(RowIndx, Col).Value = CCG.CalcNetIncomePerHeadSold
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = DisplayPerWeight(CCG.CalcBreakevenPurchPrice)
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = DisplayPerWeight(CCG.CalcBreakevenAvgSalesPrice)
                .Cells(RowIndx, Col).Locked = True


                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = DisplayPerWeight(CCG.CalcFeedCostOfGain)
                .Cells(RowIndx, Col).Locked = True

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = DisplayPerWeight(CCG.CalcTtlCostOfGain)
                .Cells(RowIndx, Col).Locked = True


            Next
        End With

    End Sub

    ' Populate the desired weight rows, including towing through the input sheet. Note that beginning in
    ' version 0.4.47 the CCG.CalcDateOfDesiredWeight, CCG.CalcAgeAtDesiredWeight and CCG.CalcPeriodOfDesiredWeight
    ' functions actually calculate at one extra period (beyond the last with non-zero head count). If you don't 
    ' do this then when you change an input in the last period it isn't updated in the desired wt rows since
    ' the input sheet is populated at the last step, and if it is the last period with animals and you change
    ' an input, the DesiredWeightChanged event doesn't fire because the DW is achieved in the next period 
    ' (which doesn't have any animals and at present the periods aren't listed in the DW section).
    Private Sub PopulateDesiredWeightRows()
        Dim Col As Integer = CGColsStart - 1
        Dim RowIndx As Integer = DesiredWeightRowsStart

        Dim tmpProgramMode As String
        If String.IsNullOrEmpty(My.Settings.ProgramMode) Then
            tmpProgramMode = "Accounting"
        Else
            tmpProgramMode = My.Settings.ProgramMode
        End If

        With fpsvCattleGroups

            For Each CCG As clsCattleGroup In CattleGroups

                CCG.ProgramMode = tmpProgramMode

                Col = Col + 1
                RowIndx = DesiredWeightRowsStart

                RowIndx = RowIndx + 1
                ' Echoes the group's SaleOutWeight into the unlocked input row, converted by
                ' DisplayWeight.
                .Cells(RowIndx, Col).Value = DisplayWeight(CCG.SaleOutWeight)

                RowIndx = RowIndx + 1
                .Cells(RowIndx, Col).Value = CCG.CalcTtlDaysInPeriods
                RowIndx = RowIndx + 1
                ' shows the desired weight number, and a note if the desired weight hasn't been achieved
                ' 0.6.49 if desired wt unknown set cell type to text
                If CCG.CalcTtlDaysToDesiredWeight < 0 Then
                    .Cells(RowIndx, Col).CellType = GeneralTextCT
                    .Cells(RowIndx, Col).Value = RM.GetString("Not Reached")
                Else
                    .Cells(RowIndx, Col).CellType = GeneralDecimal0CT
                    .Cells(RowIndx, Col).Value = CCG.CalcTtlDaysToDesiredWeight
                End If

                RowIndx = RowIndx + 1
                ' shows the date desired weight is achieved, and a note if the desired weight hasn't been achieved
                If CCG.CalcDateOfDesiredWeight < #1950-01-01# Then
                    .Cells(RowIndx, Col).Value = RM.GetString("Not Reached")
                Else
                    .Cells(RowIndx, Col).Value = CCG.CalcDateOfDesiredWeight
                End If

                RowIndx = RowIndx + 1
                ' shows the age at which desired weight is achieved, and a note if the desired weight hasn't been achieved
                If CCG.CalcAgeAtDesiredWeight < 0 Then
                    .Cells(RowIndx, Col).CellType = GeneralTextCT
                    .Cells(RowIndx, Col).Value = RM.GetString("Not Reached")
                Else
                    .Cells(RowIndx, Col).CellType = GeneralDecimal0CT
                    .Cells(RowIndx, Col).Value = CCG.CalcAgeAtDesiredWeight
                End If

                RowIndx = RowIndx + 1
                ' shows the period in which desired weight is achieved, and a note if the desired weight hasn't been achieved
                If CCG.CalcPeriodIndexOfDesiredWeight < 0 Then
                    .Cells(RowIndx, Col).Value = RM.GetString("Not Reached")
                Else
                    .Cells(RowIndx, Col).Value = CCG.Periods(CCG.CalcPeriodIndexOfDesiredWeight).PeriodName
                End If

                RowIndx = RowIndx + 1
            Next
        End With

    End Sub

    ''' <summary>
    ''' Dispatches by comparing the clicked row with each block's start row, in a fixed order, and
    ''' only for clicks in ExpandButtonsCol. Clicks in any other column or row do nothing. If two
    ''' start-row values were equal, only the first matching branch would run.
    ''' </summary>
    Private Sub fpsCattleGroups_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fpsCattleGroups.ButtonClicked
        ' Note for the c toggle the row number at which the click occurs must match the to row identified in the
        ' SetCellType routine, and the first row of each category must also match. Only the first row has the btnexpand cell type.

        Dim ClickedRow As Integer = e.Row
        Dim ClickedCol As Integer = e.Column

        If ClickedCol = ExpandButtonsCol Then

            If ClickedRow = CattleGroupRowsStart Then
                ExpandGroups_ButtonClicked()

            ElseIf ClickedRow = EconomicsRowsStart Then
                ExpandEconomics_ButtonClicked()

            ElseIf ClickedRow = ProjectionSwitchesRowsStart Then
                ExpandProjectionSwitches_ButtonClicked()

            ElseIf ClickedRow = PeriodRowsStart Then
                ExpandPeriods_ButtonClicked()

            ElseIf ClickedRow = PeriodEnvRowsStart Then
                ExpandPeriodEnv_ButtonClicked()

            ElseIf ClickedRow = GroupTotalsRowsStart Then
                ExpandGroupTotals_ButtonClicked()

            ElseIf ClickedRow = DesiredWeightRowsStart Then
                ExpandDesiredWeight_ButtonClicked()

            End If

        End If

    End Sub

    Private Sub InitializeExpandOrContractRows()

        ' Sets each flag to the opposite of its saved setting and then calls the same toggle a
        ' button click uses. A toggle that flips the flag therefore leaves the block in its saved
        ' state. The seven blocks are handled one after another in the same order as in the click
        ' handler.
        CattleGroupsExpanded = Not My.Settings.frmCattleGroupsGroupExpanded
        ExpandGroups_ButtonClicked()

        EconomicsExpanded = Not My.Settings.frmCattleGroupsEconomicsExpanded
        ExpandEconomics_ButtonClicked()

        ProjectionSwitchesExpanded = Not My.Settings.frmCattleGroupsProjectionSwitchesExpanded
        ExpandProjectionSwitches_ButtonClicked()

        PeriodsExpanded = Not My.Settings.frmCattleGroupsPeriodsExpanded
        ExpandPeriods_ButtonClicked()

        PeriodEnvExpanded = Not My.Settings.frmCattleGroupsPeriodEnvExpanded
        ExpandPeriodEnv_ButtonClicked()

        GroupTotalsExpanded = Not My.Settings.frmCattleGroupsGroupTotalsExpanded
        ExpandGroupTotals_ButtonClicked()

        DesiredWeightExpanded = Not My.Settings.frmCattleGroupsDesiredWeightExpanded
        ExpandDesiredWeight_ButtonClicked()

        ' Runs once, after all seven blocks have been toggled to their saved states.
        HandleProgramModeRowVisibility()

    End Sub

End Class
