' Fills the Group Totals block of the simulation spreadsheet for one cattle group. It first writes
' the row-header labels and unit captions, then five sheet columns of values, captions and cell
' formats taken from the group's calculated totals. Every position is an offset from
' GroupTotalsRowsStart. Rows 0 to 4 hold general information, row 5 is a section heading, rows 6
' to 19 hold currency totals and rows 20 to 24 hold per-head and per-weight figures. The last step
' gives the first row's column 0 cell the expand/collapse button type.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmRecipesbyGroup
    Inherits System.Windows.Forms.Form

#Region "Setup Groups and Totals for Each Column"

    ''' <summary>
    ''' The group object is changed here, because its ProgramMode is assigned. Apart from that it is
    ''' only read, and nothing is returned; all output goes into fpsvSimulation cells.
    ''' </summary>
    Private Sub SetupGroupTotalsRows(ByRef CurrCG As clsCattleGroup)
        '================================================================================
        ' Description: this Sub will set up the Group Totals rows section in the Simulation Spreadsheet.
        '   Column A (col 0) of the first Group Totals row gets the expand/collapse toggle button.
        ' Parameters: CurrCG - the cattle group whose totals are displayed
        ' Preconditions: Column Headers Row, Group Totals Row, and Row Headers have been set up
        ' Postconditions: Simulation spreadsheet display is setup for the Group Totals
        ' Tables used: none 
        ' Date created: 12/17/07
        '================================================================================

        Dim CurCol As Integer = 0        'Row header column 0 holds the labels

        ' Resolves the program mode from user settings. Both Nothing and "" fall back to
        ' "Accounting", and any other stored text is passed through unchanged without checking it.
        Dim ProgMode As String
        If String.IsNullOrEmpty(My.Settings.ProgramMode) Then
            ProgMode = "Accounting"
        Else : ProgMode = My.Settings.ProgramMode
        End If
        ' The mode is stored on the group before any of its Calc members are read further down.
        CurrCG.ProgramMode = ProgMode

        ' Local alias for the sheet's row header. Its column 0 holds the row labels and its column
        ' 1 holds the unit captions for each row.
        Dim x As RowHeader = fpsvSimulation.RowHeader

        'General Information Section
        x.Cells(GroupTotalsRowsStart + 0, CurCol).Value = RM.GetString("Group Totals")		 'Group Totals
        x.Cells(GroupTotalsRowsStart + 0, CurCol).Font = My.Settings.ProgramFontEmphatic
        x.Cells(GroupTotalsRowsStart + 0, CurCol).Locked = False    'allow access to button to collapse/expand group
        x.Cells(GroupTotalsRowsStart + 1, CurCol).Locked = False    'allow access to group name
        ' Sub-item labels get the RowHeaderIndentStr prefix so they sit indented under the
        ' emphatic section headings in rows 0 and 5, which have no prefix.
        x.Cells(GroupTotalsRowsStart + 1, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Group Name")	    'Group Name
        x.Cells(GroupTotalsRowsStart + 2, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Start Date") 'Start Date
        x.Cells(GroupTotalsRowsStart + 3, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Start Head")   'Start Head
        x.Cells(GroupTotalsRowsStart + 4, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Start In Weight")	'Beg Hd Wt

        'Costs and Incomes Section
        x.Cells(GroupTotalsRowsStart + 5, CurCol).Font = My.Settings.ProgramFontEmphatic
        ' Row 5 is only a heading. Its unit caption and its value cell are blanked below rather
        ' than filled.
        x.Cells(GroupTotalsRowsStart + 5, CurCol).Value = RM.GetString("Costs and Incomes")    'Costs and Incomes
        x.Cells(GroupTotalsRowsStart + 6, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Animal Purchase Cost")	'Animal $
        x.Cells(GroupTotalsRowsStart + 7, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Trucking In Fee")    'Trucking In Fee
        x.Cells(GroupTotalsRowsStart + 8, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Processing In Fee")    'Processing In Fee
        x.Cells(GroupTotalsRowsStart + 9, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Implant Cost")    'Implant Cost
        x.Cells(GroupTotalsRowsStart + 10, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Feed Cost")	'Feed Cost
        x.Cells(GroupTotalsRowsStart + 11, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Int on Feed")	'Int On Feed
        x.Cells(GroupTotalsRowsStart + 12, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Int on Non-Feed Oper") 'Int On Non-Feed Oper
        x.Cells(GroupTotalsRowsStart + 13, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Int on Animals")	 'Int On Animals
        x.Cells(GroupTotalsRowsStart + 14, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Yardage")	 'Yardage
        x.Cells(GroupTotalsRowsStart + 15, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Sales Cost")	 'Sales Cost
        x.Cells(GroupTotalsRowsStart + 16, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Trucking Out Fee")	 'Truck Out Fee
        x.Cells(GroupTotalsRowsStart + 17, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Cost")	        'Total Costs
        x.Cells(GroupTotalsRowsStart + 18, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Sales Income")    'Total Sales Income
        x.Cells(GroupTotalsRowsStart + 19, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Net Income")	 'Net Income
        x.Cells(GroupTotalsRowsStart + 20, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Net Income per Head Sold")  'Net Inc/Head
        x.Cells(GroupTotalsRowsStart + 21, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Breakeven Purchase Price")  'Breakeven Purch Price
        x.Cells(GroupTotalsRowsStart + 22, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Breakeven Avg Sale Price")    'Breakeven Sale Price
        x.Cells(GroupTotalsRowsStart + 23, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Feed Cost of Gain")      'Feed Cost of Gain
        x.Cells(GroupTotalsRowsStart + 24, CurCol).Value = modMain.RowHeaderIndentStr & RM.GetString("Total Cost of Gain")	 'Cost of Gain

        ' Rows that carry no unit get an explicit empty caption, so text left in these cells from
        ' an earlier setup does not remain.
        x.Cells(GroupTotalsRowsStart + 0, CurCol + 1).Value = ""
        x.Cells(GroupTotalsRowsStart + 1, CurCol + 1).Value = ""
        x.Cells(GroupTotalsRowsStart + 2, CurCol + 1).Value = ""
        x.Cells(GroupTotalsRowsStart + 3, CurCol + 1).Value = ""
        ' The in-weight unit comes from kgORlbs and is wrapped in parentheses. It matches the
        ' ConvertValue output placed in the value cell of the same row.
        x.Cells(GroupTotalsRowsStart + 4, CurCol + 1).Value = "(" & kgORlbs() & ")"
        x.Cells(GroupTotalsRowsStart + 5, CurCol + 1).Value = ""
        ' This overload of Cells addresses a block from (first row, first column) to (last row,
        ' last column) inclusive. One assignment therefore gives all 14 rows, 6 through 19, the
        ' same currency caption.
        x.Cells(GroupTotalsRowsStart + 6, CurCol + 1, GroupTotalsRowsStart + 19, CurCol + 1).Value = CurrencyUnits	 'Costs and Incomes
        ' Row 20 is the only per-head row, so its caption combines the currency symbol with the
        ' localized head abbreviation.
        x.Cells(GroupTotalsRowsStart + 20, CurCol + 1).Value = "(" & CurrencySymbol & "/" & RM.GetString("hd") & ")"     'Net Inc/Head
        ' Rows 21 to 24, four rows, are per-weight prices. They share a caption built from the
        ' currency symbol and the ckgORcwt unit, which matches the DisplayPerWeight conversion
        ' applied to their values.
        x.Cells(GroupTotalsRowsStart + 21, CurCol + 1, GroupTotalsRowsStart + 24, CurCol + 1).Value = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"	   'Breakeven Prices and Cost of Gain

        ' Clears only the local alias; the row header itself keeps everything written above.
        x = Nothing

        With fpsvSimulation
            ' From here on, column numbers refer to the sheet's data area, not the row header.
            ' Column 1 holds the group's own values.
            CurCol = 1
            ' The group name appears twice: once in row 0 as the emphatic title beside the toggle
            ' button, and once in row 1 with the plain font as the tagged name field.
            .Cells(GroupTotalsRowsStart + 0, CurCol).Value = CurrCG.GroupName
            .Cells(GroupTotalsRowsStart + 0, CurCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(GroupTotalsRowsStart + 1, CurCol).Value = CurrCG.GroupName
            .Cells(GroupTotalsRowsStart + 1, CurCol).Font = My.Settings.ProgramFont
            ' Each Tag holds the name of the CurrCG property that the cell displays, so code
            ' reading the cell later can tell which field it holds.
            .Cells(GroupTotalsRowsStart + 1, CurCol).Tag = "GroupName"
            ' The cell type is assigned before the value in every row, so the value is shown with
            ' that type's formatting.
            .Cells(GroupTotalsRowsStart + 2, CurCol).CellType = GeneralCellAsDateCT
            .Cells(GroupTotalsRowsStart + 2, CurCol).Value = CurrCG.GroupArrivalDate
            .Cells(GroupTotalsRowsStart + 2, CurCol).Tag = "GroupArrivalDate"
            .Cells(GroupTotalsRowsStart + 3, CurCol).CellType = NumAnimalsPurchasedCT
            .Cells(GroupTotalsRowsStart + 3, CurCol).Value = CurrCG.NumAnimalsPurchased
            .Cells(GroupTotalsRowsStart + 3, CurCol).Tag = "NumAnimalsPurchased"
            .Cells(GroupTotalsRowsStart + 4, CurCol).CellType = PurchaseInWeightCT
            ' The stored in-weight goes through ConvertValue with its field name and the argument
            ' 1 before display. The out weight and total gain further down use DisplayWeight
            ' instead.
            .Cells(GroupTotalsRowsStart + 4, CurCol).Value = ConvertValue("PurchaseInWeight", 1, CurrCG.PurchaseInWeight)
            .Cells(GroupTotalsRowsStart + 4, CurCol).Tag = "PurchaseInWeight"
            ' Keeps the value cell next to the Costs and Incomes heading empty.
            .Cells(GroupTotalsRowsStart + 5, CurCol).Value = ""
            ' All 14 currency rows get a cell type with no symbol and zero decimals, right
            ' alignment and a 36-pixel right padding. Their values are assigned after both loops.
            For J As Integer = 6 To 19
                .Cells(GroupTotalsRowsStart + J, CurCol).CellType = CurrencyNoSymbol0CT
                .Cells(GroupTotalsRowsStart + J, CurCol).CellPadding.Right = 36
                .Cells(GroupTotalsRowsStart + J, CurCol).HorizontalAlignment = CellHorizontalAlignment.Right
            Next
            ' The five per-head and per-weight rows use two decimals and a narrower 20-pixel
            ' padding. For example, row 20 could show 12.35 where rows 6 to 19 would show 12.
            For J As Integer = 20 To 24
                .Cells(GroupTotalsRowsStart + J, CurCol).CellType = CurrencyNoSymbol2CT
                .Cells(GroupTotalsRowsStart + J, CurCol).CellPadding.Right = 20
                .Cells(GroupTotalsRowsStart + J, CurCol).HorizontalAlignment = CellHorizontalAlignment.Right
            Next
            ' Every calculated total from row 6 down is locked once its value is written, so the
            ' cell cannot be edited. Rows 1 to 4 of this column are not locked in this method.
            .Cells(GroupTotalsRowsStart + 6, CurCol).Value = CurrCG.CalcTtlPurchasePrice
            .Cells(GroupTotalsRowsStart + 6, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 7, CurCol).Value = CurrCG.CalcTtlTruckingInFee
            .Cells(GroupTotalsRowsStart + 7, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 8, CurCol).Value = CurrCG.CalcTtlProcessingInFee
            .Cells(GroupTotalsRowsStart + 8, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 9, CurCol).Value = CurrCG.CalcTtlImplantCost
            .Cells(GroupTotalsRowsStart + 9, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 10, CurCol).Value = CurrCG.CalcTtlFeedCost
            .Cells(GroupTotalsRowsStart + 10, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 11, CurCol).Value = CurrCG.CalcTtlIntOnFeed
            .Cells(GroupTotalsRowsStart + 11, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 12, CurCol).Value = CurrCG.CalcTtlIntOnOperations
            .Cells(GroupTotalsRowsStart + 12, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 13, CurCol).Value = CurrCG.CalcTtlIntOnAnimals
            .Cells(GroupTotalsRowsStart + 13, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 14, CurCol).Value = CurrCG.CalcTtlYardage
            .Cells(GroupTotalsRowsStart + 14, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 15, CurCol).Value = CurrCG.CalcTtlSalesCost
            .Cells(GroupTotalsRowsStart + 15, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 16, CurCol).Value = CurrCG.CalcTtlTruckingOutFee
            .Cells(GroupTotalsRowsStart + 16, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 17, CurCol).Value = CurrCG.CalcTtlCost
            .Cells(GroupTotalsRowsStart + 17, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 18, CurCol).Value = CurrCG.CalcTtlSalePrice
            .Cells(GroupTotalsRowsStart + 18, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 19, CurCol).Value = CurrCG.CalcNetIncome
            .Cells(GroupTotalsRowsStart + 19, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 20, CurCol).Value = CurrCG.CalcNetIncomePerHeadSold
            .Cells(GroupTotalsRowsStart + 20, CurCol).Locked = True
            ' The four per-weight figures pass through DisplayPerWeight so that they agree with
            ' the unit caption set for rows 21 to 24. The per-head value in row 20 is written
            ' without conversion.
            .Cells(GroupTotalsRowsStart + 21, CurCol).Value = DisplayPerWeight(CurrCG.CalcBreakevenPurchPrice)
            .Cells(GroupTotalsRowsStart + 21, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 22, CurCol).Value = DisplayPerWeight(CurrCG.CalcBreakevenAvgSalesPrice)
            .Cells(GroupTotalsRowsStart + 22, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 23, CurCol).Value = DisplayPerWeight(CurrCG.CalcFeedCostOfGain)
            .Cells(GroupTotalsRowsStart + 23, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 24, CurCol).Value = DisplayPerWeight(CurrCG.CalcTtlCostOfGain)
            .Cells(GroupTotalsRowsStart + 24, CurCol).Locked = True

            'Get Net Income Column Filled In
            CurCol += 1
            ' Column 2 holds captions for the end-of-feeding side. Its row 0 caption labels the
            ' net income value placed in column 3.
            .Cells(GroupTotalsRowsStart + 0, CurCol).Value = RM.GetString("Net Income")	 'Net Income
            .Cells(GroupTotalsRowsStart + 0, CurCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(GroupTotalsRowsStart + 1, CurCol).Value = ""
            ' The caption cells use a text cell type so that words such as "End Date" are shown as
            ' plain text instead of being parsed as dates or numbers.
            .Cells(GroupTotalsRowsStart + 2, CurCol).CellType = GeneralTextCT
            .Cells(GroupTotalsRowsStart + 2, CurCol).Value = RM.GetString("End Date")	 'End Date
            .Cells(GroupTotalsRowsStart + 3, CurCol).CellType = GeneralTextCT
            .Cells(GroupTotalsRowsStart + 3, CurCol).Value = RM.GetString("End Head")	 'End Head
            .Cells(GroupTotalsRowsStart + 4, CurCol).CellType = GeneralTextCT
            .Cells(GroupTotalsRowsStart + 4, CurCol).Value = RM.GetString("End Out Weight")	 'Out Wt
            CurCol += 1
            ' Column 3, row 0 repeats CalcNetIncome, the same value as column 1, row 19, in a
            ' larger centred two-decimal cell. Row 1 of column 3 is not touched here.
            .Cells(GroupTotalsRowsStart + 0, CurCol).CellType = CurrencyNoSymbol2CT
            .Cells(GroupTotalsRowsStart + 0, CurCol).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(GroupTotalsRowsStart + 0, CurCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(GroupTotalsRowsStart + 0, CurCol).Value = CurrCG.CalcNetIncome
            .Cells(GroupTotalsRowsStart + 0, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 2, CurCol).CellType = GeneralCellAsDateCT
            .Cells(GroupTotalsRowsStart + 2, CurCol).HorizontalAlignment = CellHorizontalAlignment.Center
            ' The end date, head count and out weight come from the group's last period, so they
            ' describe the state at the close of the final period.
            .Cells(GroupTotalsRowsStart + 2, CurCol).Value = CurrCG.CalcLastPeriodEndDate
            .Cells(GroupTotalsRowsStart + 2, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 3, CurCol).CellType = NumAnimalsSoldCT
            .Cells(GroupTotalsRowsStart + 3, CurCol).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(GroupTotalsRowsStart + 3, CurCol).Value = CurrCG.CalcLastPeriodEndNumAnimals
            .Cells(GroupTotalsRowsStart + 3, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 4, CurCol).CellType = SaleOutWeightCT
            .Cells(GroupTotalsRowsStart + 4, CurCol).HorizontalAlignment = CellHorizontalAlignment.Center
            ' The out weight is passed through DisplayWeight before SaleOutWeightCT formats it,
            ' matching the weight unit used elsewhere in the block.
            .Cells(GroupTotalsRowsStart + 4, CurCol).Value = DisplayWeight(CurrCG.CalcLastPeriodOutWeight)
            .Cells(GroupTotalsRowsStart + 4, CurCol).Locked = True

            'Get Totals Columns Filled In
            CurCol += 1
            ' Column 4 repeats the caption pattern for whole-run totals. Rows 0 and 1 are blanked
            ' because they have no caption.
            .Cells(GroupTotalsRowsStart + 0, CurCol).Value = ""
            .Cells(GroupTotalsRowsStart + 1, CurCol).Value = ""
            .Cells(GroupTotalsRowsStart + 2, CurCol).CellType = GeneralTextCT
            .Cells(GroupTotalsRowsStart + 2, CurCol).Value = RM.GetString("Total Days")	 'Total Days
            .Cells(GroupTotalsRowsStart + 3, CurCol).CellType = GeneralTextCT
            .Cells(GroupTotalsRowsStart + 3, CurCol).Value = RM.GetString("Total Deaths")	 'Total Deaths
            .Cells(GroupTotalsRowsStart + 4, CurCol).CellType = GeneralTextCT
            .Cells(GroupTotalsRowsStart + 4, CurCol).Value = RM.GetString("Total Gain")		 'Total Gain
            CurCol += 1
            ' Column 5 holds the whole-run values, each shown with zero decimals, centred and
            ' locked.
            .Cells(GroupTotalsRowsStart + 0, CurCol).Value = ""
            .Cells(GroupTotalsRowsStart + 1, CurCol).Value = ""
            .Cells(GroupTotalsRowsStart + 2, CurCol).CellType = GeneralDecimal0CT
            .Cells(GroupTotalsRowsStart + 2, CurCol).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(GroupTotalsRowsStart + 2, CurCol).Value = CurrCG.CalcTtlDaysInPeriods
            .Cells(GroupTotalsRowsStart + 2, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 3, CurCol).CellType = GeneralDecimal0CT
            .Cells(GroupTotalsRowsStart + 3, CurCol).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(GroupTotalsRowsStart + 3, CurCol).Value = CurrCG.CalcTtlNumAnimalsDied
            .Cells(GroupTotalsRowsStart + 3, CurCol).Locked = True
            .Cells(GroupTotalsRowsStart + 4, CurCol).CellType = GeneralDecimal0CT
            .Cells(GroupTotalsRowsStart + 4, CurCol).HorizontalAlignment = CellHorizontalAlignment.Center
            ' The total gain is converted by DisplayWeight and then shown with zero decimals, so a
            ' converted gain of 412.6 would appear as 413.
            .Cells(GroupTotalsRowsStart + 4, CurCol).Value = DisplayWeight(CurrCG.CalcTtlGain)
            .Cells(GroupTotalsRowsStart + 4, CurCol).Locked = True

            'Get Expand/CollapseButton Set up and the Title Cell
            .Cells(GroupTotalsRowsStart, 0).CellType = btnExpandGroupCT
        End With
    End Sub
#End Region

End Class
