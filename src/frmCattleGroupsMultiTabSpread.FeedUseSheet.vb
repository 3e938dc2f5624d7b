' Builds the read-only Feed Use report on the fpsvFeedUse spread control for the current cattle
' group. It writes five blocks from top to bottom: the feedlot name, a cattle group summary, a
' per-feed use table, a per-period projection summary and a per-period feed analysis. One row
' cursor moves down the sheet. The two per-period blocks each record their title row, so their
' loops can jump back to it and fill one column per period. The sheet size comes from the group's
' feed count before anything is written, so the block heights and that size must change together.
' When it finishes it clears NeedsReDrawFeedUse to mark the sheet as current.
#Region "Imports"

Imports JALNENEX.Feedlot.cdlColTitlesFeedUse
Imports JALNENEX.Feedlot.clsScreen_CattleGroups
Imports JALNENEX.Feedlot.cdlColTitlesDMI

#End Region

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the form's CurFeedlot and CurrentCG and needs both of them. If either is missing it
    ''' shows a warning and returns before touching the sheet, so the previous contents stay in
    ''' place. Labels pass through RM.GetString. Fonts, currency units, program mode and the row
    ''' height multiplier come from My.Settings. Number and date formats come from the form's
    ''' cell-type members such as GeneralTextCT and GeneralDecimal0CT.
    ''' </summary>
    Private Sub SetupFeedUseSheet()

        ' Shared by both per-period loops. Each loop resets it to zero, so reusing it between the
        ' projection and feed analysis blocks is harmless.
        Dim iPeriod As Integer

        Dim iRow As Integer                  'Current Row.
        Dim iCol As Integer                         'Current column.

        ' Row count is 36 plus the number of feeds. With N feeds, the last feed-analysis row
        ' written is 33+N: the title is row 0, the summary uses rows 2 to 6, feed use uses rows 8
        ' to 10+N, the projection uses rows 12+N to 22+N and the analysis uses rows 24+N to 33+N.
        ' That leaves two blank rows at the bottom. The count stays 0 when CurrentCG is Nothing,
        ' but the guard below exits first in that case.
        Dim iRowCount As Integer
        'set the row and column count to use in the sheet.
        If Not IsNothing(CurrentCG) Then iRowCount = 36 + CurrentCG.GroupFeedTotals.ProFeedID.Count
        Dim iColCount As Integer
        ' Fifteen columns in total. The projection block uses Periods.Count + 3 of them (a label
        ' column, one per period, Total and Average), and the feed analysis block uses
        ' Periods.Count + 2.
        iColCount = 15
        Dim iColWidth As Integer
        iColWidth = 120
        Dim iColZeroWidth As Integer
        ' Column 0 holds every row label in every block, so it is made wider than the 120-pixel
        ' data columns.
        iColZeroWidth = 150

        Dim iFirstRow As Integer
        iFirstRow = 0
        Dim iFirstCol As Integer
        ' Row and column where the feedlot name banner starts, the top-left cell of the sheet.
        iFirstCol = 0   '6 columns

        Dim iGrpSmryTitleRow As Integer
        iGrpSmryTitleRow = 3
        Dim iGrpSmryTitleCol As Integer
        iGrpSmryTitleCol = 0    '6 columns

        Dim iGrpSmry1Col As Integer
        iGrpSmry1Col = iGrpSmryTitleCol

        ' Start value only. It is replaced by the live cursor row when the Feed Use block is
        ' reached, because the block's position moves down as the summary above it grows.
        Dim iFuseTitleRow As Integer                    'These values will change so should be kept in updatable variables.
        iFuseTitleRow = 8
        Dim iFuseTitleCol As Integer
        iFuseTitleCol = 0   '8 columns

        Dim iFuse1ColH As Integer                           'column for first column header.
        ' All feed-use rows restart from this column. Feed names span two columns, so numeric data
        ' begins at this column plus 2.
        iFuse1ColH = iFuseTitleCol


        ' Set to the cursor row when the projection block starts. The per-period loop and the
        ' Total column both count their rows from this anchor, so it must be assigned before
        ' either runs.
        Dim iProjTitleRow As Integer                    'These values will change so should be kept in updatable variables.
        Dim iProjTitleCol As Integer
        iProjTitleCol = 0

        Dim iProjCol1 As Integer                       'column for first column of Projection summary data.
        ' Period columns are offset from here. Period i lands in column iProjCol1 + i + 1, which
        ' leaves the label column free.
        iProjCol1 = iProjTitleCol


        ' Anchor row for the feed analysis block, assigned when that block starts and read by its
        ' per-period loop and its Average column.
        Dim iFeedAnalysisTitleRow As Integer                    'These values will change so should be kept in updatable variables.
        Dim iFeedAnalysisTitleCol As Integer
        iFeedAnalysisTitleCol = 0

        Dim iFeedAnalysisCol1 As Integer                       'column for first column of Feed Analysis data.
        iFeedAnalysisCol1 = iFeedAnalysisTitleCol

        ' Scratch string for a label with a unit suffix. It is rebuilt before each such cell, so
        ' no value carries over between rows.
        Dim sUnits As String

        ' Both objects are dereferenced throughout the sheet build, so a missing one would fail
        ' partway through. The message box is the only feedback, and its result is not used.
        If IsNothing(CurFeedlot) Or IsNothing(CurrentCG) Then
            Dim tmpMessage As String = RM.GetString("Feedlot Or Cattle Group data Is missing.  Cannot display spreadsheet.")
            Dim tmpTitle As String = RM.GetString("Data Missing")
            Dim buttons As MessageBoxButtons = System.Windows.Forms.MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = System.Windows.Forms.MessageBoxIcon.Warning
            Dim defaultButton As MessageBoxDefaultButton = System.Windows.Forms.MessageBoxDefaultButton.Button1
            Dim result As DialogResult = MessageBox.Show(tmpMessage, tmpTitle, buttons, icon, defaultButton)
            Exit Sub
        End If

        'Locals For speed
        With fpsvFeedUse

            'Setup column and row count.
            .ClearRange(0, 0, iRowCount, iColCount, False)
            ' Hiding the row and column headers makes the grid read as a printed-style report
            ' instead of an editable spreadsheet.
            .RowHeaderVisible = False
            .ColumnHeaderVisible = False
            .RowCount = iRowCount
            .ColumnCount = iColCount

            'setup column widths
            .SetMultipleColumnWidths(0, .ColumnCount, iColWidth)
            .Columns(0).Width = iColZeroWidth

            'set all cells to locked since this is an ouput sheet
            .Cells(0, 0, iRowCount - 1, iColCount - 1).Locked = True
            ' Applied to the whole grid at once, so later per-cell code only sets horizontal
            ' alignment.
            .Cells(0, 0, iRowCount - 1, iColCount - 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center


            iRow = iFirstRow
            iCol = iFirstCol

            ' Feedlot banner. Its 8-column span matches the width of the Feed Use table, the
            ' widest fixed-width block.
            .Cells(iRow, iCol).Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            .Cells(iRow, iCol).BackColor = Color.NavajoWhite
            .Cells(iRow, iCol).ColumnSpan = 8
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Text = CStr(CurFeedlot.FeedlotName)

            'GROUP SUMMARY
            iRow = iRow + 2
            iCol = iGrpSmryTitleCol
            iGrpSmryTitleRow = iRow

            .Cells(iRow, iCol).Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            .Cells(iRow, iCol).BackColor = Color.LightSteelBlue
            ' The summary is laid out as three label/value pairs per row, six columns in all, so
            ' the title spans 6.
            .Cells(iRow, iCol).ColumnSpan = 6
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Cattle Group Summary") & " - " & CurrentCG.GroupName

            iRow = iRow + 1
            ' Pattern for each summary row: a left-aligned emphatic label, then a centred value in
            ' the next column, repeated three times while iCol advances by one each step.
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Group Name")
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = CurrentCG.GroupName
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Net Income")
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            ' Currency with no symbol and 0 decimals. The currency unit is not shown in these
            ' cells.
            .Cells(iRow, iCol).CellType = CurrencyNoSymbol0CT
            .Cells(iRow, iCol).Value = CurrentCG.CalcNetIncome
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Net Income/Hd")
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = CurrencyNoSymbol0CT
            .Cells(iRow, iCol).Value = CurrentCG.CalcNetIncomePerHeadSold

            iRow = iRow + 1
            ' Each summary row resets to the first summary column so its three pairs line up under
            ' the ones above.
            iCol = iGrpSmry1Col
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("In Date")
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralCellAsDateCT
            .Cells(iRow, iCol).Value = CurrentCG.GroupArrivalDate
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Out Date")
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralCellAsDateCT
            ' The group's out date is the end date of its last period, not a separate stored date.
            .Cells(iRow, iCol).Value = CurrentCG.CalcLastPeriodEndDate
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Total Days")
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralDecimal0CT
            ' Total days is the sum over the periods, as its name CalcTtlDaysInPeriods indicates.
            ' The projection block's Total column repeats this value.
            .Cells(iRow, iCol).Value = CurrentCG.CalcTtlDaysInPeriods

            iRow = iRow + 1
            iCol = iGrpSmry1Col
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            ' No CellType is assigned to the label cells in this row and the next, so they keep
            ' whatever type the cell already has.
            .Cells(iRow, iCol).Value = RM.GetString("In Animals")
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralDecimal0CT
            .Cells(iRow, iCol).Value = CurrentCG.NumAnimalsPurchased
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Out Animals")
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralDecimal0CT
            .Cells(iRow, iCol).Value = CurrentCG.CalcLastPeriodEndNumAnimals
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Total Died")
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralDecimal0CT
            .Cells(iRow, iCol).Value = CurrentCG.CalcTtlNumAnimalsDied

            iRow = iRow + 1
            iCol = iGrpSmry1Col
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            ' The unit text from kgORlbs and the value passed through DisplayWeight come from the
            ' same display-unit setting, so the label and number stay consistent.
            sUnits = RM.GetString("In Wt (Shrunk)") & " (" & kgORlbs() & ")"
            .Cells(iRow, iCol).Value = sUnits
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralDecimal0CT
            .Cells(iRow, iCol).Value = DisplayWeight(CurrentCG.PurchaseInWeight)
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            sUnits = RM.GetString("Out Wt (Full)") & " (" & kgORlbs() & ")"
            .Cells(iRow, iCol).Value = sUnits
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralDecimal0CT
            ' Out weight and total gain come from group-level calculations over the periods, like
            ' the out date and out animals above.
            .Cells(iRow, iCol).Value = DisplayWeight(CurrentCG.CalcLastPeriodOutWeight)
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            sUnits = RM.GetString("Total Gain") & " (" & kgORlbs() & ")"
            .Cells(iRow, iCol).Value = sUnits
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralDecimal0CT
            .Cells(iRow, iCol).Value = DisplayWeight(CurrentCG.CalcTtlGain)

            'FEED USE
            iRow = iRow + 2
            ' Feed Use table: 8 columns. Columns 0 and 1 hold the feed name, columns 2 to 4 hold
            ' per-head DM, as-fed and cost, and columns 5 to 7 hold group DM, as-fed and cost.
            iCol = iFuseTitleCol
            iFuseTitleRow = iRow

            .Cells(iRow, iCol).Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            .Cells(iRow, iCol).BackColor = Color.Lavender
            .Cells(iRow, iCol).ColumnSpan = 8
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Feed Use")

            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            ' The first header row groups the data columns. The blank two-column cell sits above
            ' Feed Name, Feed/Head Sold spans the two per-head weight columns, Cost/Head Sold
            ' covers one column, and the group headings repeat that pattern.
            .Cells(iRow, iCol).ColumnSpan = 2
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = ""
            iCol = iCol + 2
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 2
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Feed/Head Sold")
            iCol = iCol + 2
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Cost/Head Sold")
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 2
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Feed/Group")
            iCol = iCol + 2
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Cost/Group")

            iRow = iRow + 1
            ' The second header row gives each data column its unit. Per-head weights use kgORlbs,
            ' group weights use MTORET, and costs use the currency unit from settings.
            iCol = iFuse1ColH
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 2
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Feed Name")
            iCol = iCol + 2
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            sUnits = "(" & kgORlbs() & " " & RM.GetString("DM/Hd") & ")"
            .Cells(iRow, iCol).Value = sUnits
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            sUnits = "(" & kgORlbs() & " " & RM.GetString("AsFed/Hd") & ")"
            .Cells(iRow, iCol).Value = sUnits
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            sUnits = "(" & My.Settings.CurrencyUnits & RM.GetString("/Hd") & ")"
            .Cells(iRow, iCol).Value = sUnits
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            ' Group columns use a separate unit from MTORET. The values under them are divided by
            ' 1000 before DisplayTon converts them.
            sUnits = "(" & MTORET() & " " & RM.GetString("DM/Group") & ")"
            .Cells(iRow, iCol).Value = sUnits
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            sUnits = "(" & MTORET() & " " & RM.GetString("AsFed/Group") & ")"
            .Cells(iRow, iCol).Value = sUnits
            iCol = iCol + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            sUnits = "(" & My.Settings.CurrencyUnits & RM.GetString("/Group") & ")"
            .Cells(iRow, iCol).Value = sUnits

            Dim iNumAnimals As Integer
            ' Per-head figures divide by the animal count at the end of the last period, the same
            ' Out Animals value as in the summary, so they are per head sold rather than per head
            ' bought. CInt rounds half to even, so 99.5 becomes 100 and 100.5 also becomes 100.
            iNumAnimals = CInt(CurrentCG.CalcLastPeriodEndNumAnimals)

            Dim tGrpTotals As clsGroupFeeds
            ' Per-feed group totals. The ProFeedID, DMFedPerGrp, AsFedPerGrp and CostPerGrp lists
            ' are read with the same index, so they must be the same length and in the same order.
            tGrpTotals = CurrentCG.GroupFeedTotals

            ' One row per feed. This loop is the only variable-height part of the sheet and
            ' accounts for the "+ count" in the row total.
            For iFeed = 0 To tGrpTotals.ProFeedID.Count - 1
                iRow = iRow + 1
                iCol = iFuse1ColH
                .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
                .Cells(iRow, iCol).ColumnSpan = 2
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                .Cells(iRow, iCol).CellType = WrapTextCT
                ' The name is looked up from the feed's ID for each row. The two-column span with
                ' wrapping text lets long feed names fit.
                .Cells(iRow, iCol).Value = GetFeedNameFromProFeedID(tGrpTotals.ProFeedID(iFeed))
                iCol = iCol + 2
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal0CT
                ' For example, 2,000 DM for the group with 100 animals gives 20 per head before
                ' DisplayWeight applies the display unit.
                .Cells(iRow, iCol).Value = DisplayWeight(tGrpTotals.DMFedPerGrp(iFeed) / iNumAnimals)
                iCol = iCol + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal0CT
                .Cells(iRow, iCol).Value = DisplayWeight(tGrpTotals.AsFedPerGrp(iFeed) / iNumAnimals)
                iCol = iCol + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = CurrencyNoSymbol2CT
                ' The per-head cost is divided the same way but has no unit conversion. For
                ' example, 1,500 across 100 head shows as 15.00.
                .Cells(iRow, iCol).Value = tGrpTotals.CostPerGrp(iFeed) / iNumAnimals
                iCol = iCol + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                ' For example, 2,000 DM for the group becomes 2 here, and DisplayTon then converts
                ' that figure to the unit shown in the header.
                .Cells(iRow, iCol).Value = DisplayTon(tGrpTotals.DMFedPerGrp(iFeed) / 1000)
                iCol = iCol + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).Value = DisplayTon(tGrpTotals.AsFedPerGrp(iFeed) / 1000)
                iCol = iCol + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = CurrencyNoSymbol2CT
                ' The group cost is written as stored, with two decimals and no symbol.
                .Cells(iRow, iCol).Value = tGrpTotals.CostPerGrp(iFeed)
            Next

            'PROJECTION SUMMARY
            iRow = iRow + 2
            ' Projection block: column 0 holds nine row labels under a Period Name header, then
            ' one column per period, then a Total Or Final column and an Average header.
            iCol = iProjTitleCol
            iProjTitleRow = iRow

            .Cells(iRow, iCol).Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            .Cells(iRow, iCol).BackColor = Color.Bisque
            ' Spans the label column, every period column and the two trailing columns, which is
            ' Periods.Count + 3. With 3 periods the title covers columns 0 to 5.
            .Cells(iRow, iCol).ColumnSpan = CurrentCG.Periods.Count + 3
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralTextCT
            .Cells(iRow, iCol).Value = RM.GetString("Projection Summary")

            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Period Name")
            ' Jumps past the period columns. With 3 periods, the periods fill columns 1 to 3,
            ' Total Or Final lands in column 4 and Average in column 5.
            iCol = iCol + CurrentCG.Periods.Count + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = RM.GetString("Total Or Final")
            iCol = iCol + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = RM.GetString("Average")

            iRow = iRow + 1
            ' The labels are stacked down column 0 in a fixed order. The period loop and the Total
            ' column below write their values in the same row order, so a label added here needs a
            ' matching row in both.
            iCol = iProjTitleCol
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Start Date")
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            sUnits = RM.GetString("In Weight") & " (" & kgORlbs() & ")"
            .Cells(iRow, iCol).Value = sUnits
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            ' The prefix from InputtedOrProjected tells the reader which kind of DMI and ADG
            ' values the period columns show.
            sUnits = InputtedOrProjected() & " " & RM.GetString("DMI") & " (" & kgORlbs() & ")"
            .Cells(iRow, iCol).Value = sUnits
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            sUnits = InputtedOrProjected() & " " & RM.GetString("ADG") & " (" & kgORlbs() & ")"
            .Cells(iRow, iCol).Value = sUnits
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Days On Feed")
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("End Date")
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            sUnits = RM.GetString("Out Weight") & " (" & kgORlbs() & ")"
            .Cells(iRow, iCol).Value = sUnits
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Feed/Gain (AsFed)")
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Feed/Gain (DM)")

            ' Each period fills one column from top to bottom. The row restarts at the header row
            ' below the title for each period, and the column is the period index plus one.
            For iPeriod = 0 To CurrentCG.Periods.Count - 1
                iRow = iProjTitleRow + 1
                iCol = iProjCol1 + iPeriod + 1
                .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).Value = CurrentCG.Periods(iPeriod).PeriodName
                iRow = iRow + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralCellAsDateCT
                .Cells(iRow, iCol).Value = CurrentCG.Periods(iPeriod).PeriodStartDate
                iRow = iRow + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal0CT
                .Cells(iRow, iCol).Value = DisplayWeight(CurrentCG.Periods(iPeriod).PeriodInWeight)
                iRow = iRow + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                ' Before the used DMI and ADG are read, the period's ProgramMode is set from the
                ' current setting. This changes the group's own period objects, not only the
                ' display.
                CurrentCG.Periods(iPeriod).ProgramMode = My.Settings.ProgramMode
                .Cells(iRow, iCol).Value = DisplayWeight(CurrentCG.Periods(iPeriod).PeriodUsedDMI)
                iRow = iRow + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                CurrentCG.Periods(iPeriod).ProgramMode = My.Settings.ProgramMode
                .Cells(iRow, iCol).Value = DisplayWeight(CurrentCG.Periods(iPeriod).PeriodUsedADG)
                iRow = iRow + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ' Days on feed get no CellType, so the cell keeps its existing type.
                .Cells(iRow, iCol).Value = CurrentCG.Periods(iPeriod).PeriodDays
                iRow = iRow + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralCellAsDateCT
                .Cells(iRow, iCol).Value = CurrentCG.Periods(iPeriod).PeriodEndDate
                iRow = iRow + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal0CT
                .Cells(iRow, iCol).Value = DisplayWeight(CurrentCG.Periods(iPeriod).PeriodOutWeight)
                iRow = iRow + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                ' Both feed/gain figures are written as stored with two decimals, without
                ' DisplayWeight conversion.
                .Cells(iRow, iCol).Value = CurrentCG.Periods(iPeriod).PeriodFeedPerGainVelbenoAsFed
                iRow = iRow + 1
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).Value = CurrentCG.Periods(iPeriod).PeriodFeedPerGainGrpVelbenoDM
            Next

            ' Fills the Total Or Final column. After the loop, iCol is the last period column, so
            ' one more step lands on Periods.Count + 1. With no periods the loop never runs, and
            ' iCol moves from 0 to 1, which is still Periods.Count + 1.
            iRow = iProjTitleRow + 1
            iCol = iCol + 1
            iRow = iRow + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralCellAsDateCT
            ' Start date and in weight come from the first period, giving the group's starting
            ' point rather than a sum.
            .Cells(iRow, iCol).Value = CurrentCG.CalcFirstPeriodStartDate
            iRow = iRow + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = DisplayWeight(CurrentCG.CalcFirstPeriodInWeight)
            ' These steps pass over the DMI and ADG rows, so no value is written to them in this
            ' column.
            iRow = iRow + 1
            iRow = iRow + 1
            iRow = iRow + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            ' The days row sums the periods, and the end date and out weight come from the last
            ' period.
            .Cells(iRow, iCol).Value = CurrentCG.CalcTtlDaysInPeriods
            iRow = iRow + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralCellAsDateCT
            .Cells(iRow, iCol).Value = CurrentCG.CalcLastPeriodEndDate
            iRow = iRow + 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).CellType = GeneralDecimal0CT
            .Cells(iRow, iCol).Value = DisplayWeight(CurrentCG.CalcLastPeriodOutWeight)
            ' These steps pass over the two feed/gain rows, leaving the cursor on the last
            ' projection row so the spacer step below lands correctly.
            iRow = iRow + 1
            iRow = iRow + 1

            'FEED ANALYSIS
            iRow = iRow + 2
            ' The feed analysis title sits 12 rows below the projection title, at row 24+N with N
            ' feeds.
            iCol = iFeedAnalysisTitleCol
            iFeedAnalysisTitleRow = iRow

            .Cells(iRow, iCol).Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            .Cells(iRow, iCol).BackColor = Color.LavenderBlush
            ' Spans the label column, the period columns and one Average column, which is
            ' Periods.Count + 2.
            .Cells(iRow, iCol).ColumnSpan = CurrentCG.Periods.Count + 2
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = RM.GetString("Feed Analysis")

            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Period Name")
            ' With 3 periods the Average header lands in column 4, directly after the period
            ' columns.
            iCol = iCol + CurrentCG.Periods.Count + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).ColumnSpan = 1
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = RM.GetString("Average")

            iRow = iRow + 1
            ' iProjTitleCol is 0, like iFeedAnalysisTitleCol, so these labels go in the same
            ' column 0 as the analysis block's other cells.
            iCol = iProjTitleCol
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Recipe Name")
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Dry Matter") & "(%)"
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Crude Protein") & " " & RM.GetString("(%DM)")
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Fat") & " " & RM.GetString("(%DM)")
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            ' The energy labels use the singular unit from kgORlb because the values are per unit
            ' of weight, matching DisplayPerWeight below.
            sUnits = RM.GetString("NE Maint") & " (" & RM.GetString("Mcal") & "/" & kgORlb() & ")"
            .Cells(iRow, iCol).Value = sUnits
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            sUnits = RM.GetString("NE Growth") & " (" & RM.GetString("Mcal") & "/" & kgORlb() & ")"
            .Cells(iRow, iCol).Value = sUnits
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Calcium") & " " & RM.GetString("(%DM)")
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("Phosphorus") & " " & RM.GetString("(%DM)")
            iRow = iRow + 1
            .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Cells(iRow, iCol).Value = RM.GetString("CoProduct") & " (%)"

            Dim tProFeed As New List(Of clsPeriodFeeds)
            ' The period feed list is indexed by period position in the loop below. It must hold
            ' at least Periods.Count entries, and entry i must belong to period i.
            tProFeed = CurrentCG.GroupFeeds

            For iPeriod = 0 To CurrentCG.Periods.Count - 1
                ' Same column-per-period layout as the projection loop, anchored on the analysis
                ' title row.
                iRow = iFeedAnalysisTitleRow + 1
                iCol = iFeedAnalysisCol1 + iPeriod + 1
                .Cells(iRow, iCol).Font = My.Settings.ProgramFontEmphatic
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ' The period name here comes from the feed list entry, not from CurrentCG.Periods
                ' as in the projection block.
                .Cells(iRow, iCol).Value = tProFeed(iPeriod).PeriodName
                iRow = iRow + 1

                'feed analysis page
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ' Text cell with no numeric CellType, unlike the composition rows below it.
                .Cells(iRow, iCol).Value = tProFeed(iPeriod).PeriodRecipeName
                iRow = iRow + 1
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).Value = tProFeed(iPeriod).DM
                iRow = iRow + 1
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).Value = tProFeed(iPeriod).CP
                iRow = iRow + 1
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).Value = tProFeed(iPeriod).EE
                iRow = iRow + 1
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ' The two energy rows come from the period objects, not the feed list, and go
                ' through DisplayPerWeight to match the per-weight unit in their labels.
                .Cells(iRow, iCol).Value = DisplayPerWeight(CurrentCG.Periods(iPeriod).PeriodAvgNEm)
                iRow = iRow + 1
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).Value = DisplayPerWeight(CurrentCG.Periods(iPeriod).PeriodAvgNEg)
                iRow = iRow + 1
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).Value = tProFeed(iPeriod).Ca
                iRow = iRow + 1
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(iRow, iCol).Value = tProFeed(iPeriod).P
                iRow = iRow + 1
                .Cells(iRow, iCol).CellType = GeneralDecimal2CT
                .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ' The CoProduct share is written as stored, with two decimals.
                .Cells(iRow, iCol).Value = tProFeed(iPeriod).CoProduct
            Next

            ' Average column at Periods.Count + 1, reached the same way as the projection Total
            ' column. The row steps pass over the Period Name and Recipe Name rows, so writing
            ' starts at Dry Matter.
            iRow = iFeedAnalysisTitleRow + 1
            iCol = iCol + 1
            iRow = iRow + 1
            iRow = iRow + 1
            .Cells(iRow, iCol).CellType = GeneralDecimal2CT
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            ' Composition averages come from the group feed totals, and the energy averages below
            ' come from the group's own NEm and NEg.
            .Cells(iRow, iCol).Value = tGrpTotals.DM
            iRow = iRow + 1
            .Cells(iRow, iCol).CellType = GeneralDecimal2CT
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = tGrpTotals.CP
            iRow = iRow + 1
            .Cells(iRow, iCol).CellType = GeneralDecimal2CT
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = tGrpTotals.EE
            iRow = iRow + 1
            .Cells(iRow, iCol).CellType = GeneralDecimal2CT
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = DisplayPerWeight(CurrentCG.GroupAvgNEm)
            iRow = iRow + 1
            .Cells(iRow, iCol).CellType = GeneralDecimal2CT
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = DisplayPerWeight(CurrentCG.GroupAvgNEg)
            iRow = iRow + 1
            .Cells(iRow, iCol).CellType = GeneralDecimal2CT
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(iRow, iCol).Value = tGrpTotals.Ca
            iRow = iRow + 1
            .Cells(iRow, iCol).CellType = GeneralDecimal2CT
            .Cells(iRow, iCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            ' Nothing is written after Phosphorus in this column, so the CoProduct row has no
            ' Average value.
            .Cells(iRow, iCol).Value = tGrpTotals.P

            ' Row heights are set once after all content is written, over every row and scaled by
            ' the user's multiplier from settings.
            SetRowHeights(fpsvFeedUse, 0, fpsvFeedUse.RowCount - 1, My.Settings.RowHeightMultiplier)

        End With
        ' Only reached after a full build. The early exit for missing data leaves this flag as it
        ' was.
        NeedsReDrawFeedUse = False
    End Sub
End Class
