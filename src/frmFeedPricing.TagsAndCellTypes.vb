' Prepares the fpsvFeeds grid on the feed pricing form by setting up four button cell types, the
' row header, row and column tags, column cell types, and which nutrient columns are shown. Rows
' are tagged with feed IDs starting at FeedRowsStart. Columns are tagged by name starting at
' column 0, and SetFeedColVisibility later reads those tags. SetupFeedColCellTypes walks the
' columns in the same order as the tag list, starting at FeedColsStart, so the two sequences have
' to stay in step when a column is added or moved. Both column routines write FeedColsEnd, and
' SetupFeedColTags also fills FeedPricingTags, which visibility reads, so tagging has to run
' before visibility is set.
Partial Public Class frmFeedPricing
    Inherits System.Windows.Forms.Form

    ' For new UI

    Private Sub SetupButtonCellTypes()

        ' set up the Feed Button Cell Types
        ' Button One:  Delete Feed
        btnDeleteFeedCT.ButtonColor2 = SystemColors.ButtonFace
        btnDeleteFeedCT.Text = RM.GetString("X")
        ' TwoState False makes each button a plain push button that does not latch down when
        ' clicked. The same three settings repeat for every button below.
        btnDeleteFeedCT.TwoState = False

        ' Button Two:  Edit Feed
        btnEditFeedCT.ButtonColor2 = SystemColors.ButtonFace
        btnEditFeedCT.Text = RM.GetString("Edit")
        btnEditFeedCT.TwoState = False

        ' Button Three:  Print Feed
        btnPrintFeedCT.ButtonColor2 = SystemColors.ButtonFace
        btnPrintFeedCT.Text = RM.GetString("Print")
        btnPrintFeedCT.TwoState = False

        ' Button Four:  Add Feed
        btnAddFeedCT.ButtonColor2 = SystemColors.ButtonFace
        btnAddFeedCT.Text = RM.GetString("Add Feed")
        btnAddFeedCT.TwoState = False

    End Sub

    Private Sub SetupComboCellTypes()

    End Sub

    Public Sub SetupRowHeaderCols()

        With fpsvFeeds
            ' row header
            .RowHeader.Visible = True
            ' A single row-header column with blank auto text and a width of 20 gives a narrow
            ' gutter that shows no row numbers.
            .RowHeader.ColumnCount = 1
            .RowHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Columns(0).Width = 20
        End With
    End Sub

    Private Sub SetupTags()
        ' Row tags start at FeedRowsStart and follow the order of CurrentFeeds. Column tags always
        ' start at column 0, and SetFeedColVisibility relies on that when it treats columns 0 to 7
        ' as fixed.
        SetupFeedRowTags(FeedRowsStart, CurrentFeeds)
        SetupFeedColTags(0)
    End Sub

    ' starts on iRowNum
    Private Sub SetupFeedRowTags(RowNum As Integer, Fds As List(Of clsFeed))

        ' set the feed row tags to be the feed ids
        Dim TempFeed As clsFeed
        With fpsvFeeds
            For Each TempFeed In Fds
                ' RowNum is passed by value, so advancing it does not move the caller's counter.
                ' Each feed in list order claims the next row: starting at 2 with three feeds tags
                ' rows 2, 3 and 4, and an empty list tags nothing.
                .Rows(RowNum).Tag = TempFeed.ID
                RowNum = RowNum + 1
            Next
        End With
    End Sub

    ' starts at iColNum and extends to iColNum + x - 1 where x is the number of cols needed to display the feed data
    Private Sub SetupFeedColTags(ColNum As Integer)

        ' These seven names mark the pricing columns that SetFeedColVisibility keeps visible
        ' whatever nutrients are selected.
        FeedPricingTags.Add("WorkingPrice")
        FeedPricingTags.Add("WorkingPrice_DM")
        FeedPricingTags.Add("PredictedValue")
        FeedPricingTags.Add("PredictedValue_DM")
        FeedPricingTags.Add("PredictedMinusActual")
        FeedPricingTags.Add("PredictedMinusActual_DM")
        FeedPricingTags.Add("PredictedOverActual")

        With fpsvFeeds
            ' Each tag goes on the current column and then ColNum steps on, so the order of these
            ' blocks is the column layout. Starting at 0, SelectFeed is column 0, FeedName 4, DM
            ' 7, Conc 8 and PredictedOverActual 62.
            .Columns(ColNum).Tag = "SelectFeed"
            ColNum += 1

            .Columns(ColNum).Tag = "DeleteFeed"
            ColNum += 1

            .Columns(ColNum).Tag = "EditFeed"
            ColNum += 1

            .Columns(ColNum).Tag = "PrintFeed"
            ColNum += 1

            .Columns(ColNum).Tag = "FeedName"
            ColNum += 1

            .Columns(ColNum).Tag = "FeedType"
            ColNum += 1

            ' WorkingPrice is also the tag of column 60 in the pricing block, so a lookup by this
            ' tag can match either column.
            .Columns(ColNum).Tag = "WorkingPrice"
            ColNum += 1

            .Columns(ColNum).Tag = "DM"
            ColNum += 1

            .Columns(ColNum).Tag = "Conc"
            ColNum += 1

            .Columns(ColNum).Tag = "CP"
            ColNum += 1

            .Columns(ColNum).Tag = "ADIP"
            ColNum += 1

            .Columns(ColNum).Tag = "NDIP"
            ColNum += 1

            .Columns(ColNum).Tag = "NFC"
            ColNum += 1

            .Columns(ColNum).Tag = "NDF"
            ColNum += 1

            .Columns(ColNum).Tag = "Lignin"
            ColNum += 1

            .Columns(ColNum).Tag = "Ash"
            ColNum += 1

            .Columns(ColNum).Tag = "EE"
            ColNum += 1

            .Columns(ColNum).Tag = "TFA_EE"
            ColNum += 1

            .Columns(ColNum).Tag = "TFA_DM"
            ColNum += 1

            .Columns(ColNum).Tag = "C12_0"
            ColNum += 1

            .Columns(ColNum).Tag = "C14_0"
            ColNum += 1

            .Columns(ColNum).Tag = "C16_0"
            ColNum += 1

            .Columns(ColNum).Tag = "C16_1"
            ColNum += 1

            .Columns(ColNum).Tag = "C18_0"
            ColNum += 1

            .Columns(ColNum).Tag = "C18_1_Trans"
            ColNum += 1

            .Columns(ColNum).Tag = "C18_1_Cis"
            ColNum += 1

            .Columns(ColNum).Tag = "C18_2"
            ColNum += 1

            .Columns(ColNum).Tag = "C18_3"
            ColNum += 1

            .Columns(ColNum).Tag = "OtherLipid"
            ColNum += 1

            .Columns(ColNum).Tag = "Inputted_TDN"
            ColNum += 1

            .Columns(ColNum).Tag = "Inputted_NEm"
            ColNum += 1

            .Columns(ColNum).Tag = "Inputted_NEg"
            ColNum += 1

            .Columns(ColNum).Tag = "Ca"
            ColNum += 1

            .Columns(ColNum).Tag = "P"
            ColNum += 1

            .Columns(ColNum).Tag = "Prot_A_ID"
            ColNum += 1

            .Columns(ColNum).Tag = "Prot_B1_ID"
            ColNum += 1

            .Columns(ColNum).Tag = "Prot_B2_ID"
            ColNum += 1

            .Columns(ColNum).Tag = "PAF"
            ColNum += 1

            .Columns(ColNum).Tag = "L1_TDN_1X"
            ColNum += 1

            .Columns(ColNum).Tag = "L1_ME_1X"
            ColNum += 1

            .Columns(ColNum).Tag = "L1_NEm_1X"
            ColNum += 1

            .Columns(ColNum).Tag = "L1_NEg_1X"
            ColNum += 1

            .Columns(ColNum).Tag = "Density"
            ColNum += 1

            .Columns(ColNum).Tag = "CoProduct"
            ColNum += 1

            .Columns(ColNum).Tag = "Purchased"
            ColNum += 1

            .Columns(ColNum).Tag = "OnFarm"
            ColNum += 1

            .Columns(ColNum).Tag = "Available"
            ColNum += 1

            .Columns(ColNum).Tag = "VaryDM"
            ColNum += 1

            .Columns(ColNum).Tag = "LastEditedBy"
            ColNum += 1

            .Columns(ColNum).Tag = "LastUpdateDate"
            ColNum += 1

            .Columns(ColNum).Tag = "Price_LastUpdateDate"
            ColNum += 1

            .Columns(ColNum).Tag = "FeedID"
            ColNum += 1

            .Columns(ColNum).Tag = "Source"
            ColNum += 1

            .Columns(ColNum).Tag = "SourceID"
            ColNum += 1

            .Columns(ColNum).Tag = "Mill_ID"
            ColNum += 1

            .Columns(ColNum).Tag = "FeedDataSource"
            ColNum += 1

            ' The last seven columns carry exactly the names added to FeedPricingTags above, which
            ' is what keeps them visible when nutrients are filtered.
            .Columns(ColNum).Tag = "PredictedValue_DM"
            ColNum += 1

            .Columns(ColNum).Tag = "WorkingPrice_DM"
            ColNum += 1

            .Columns(ColNum).Tag = "PredictedMinusActual_DM"
            ColNum += 1

            .Columns(ColNum).Tag = "PredictedValue"
            ColNum += 1

            .Columns(ColNum).Tag = "WorkingPrice"
            ColNum += 1

            .Columns(ColNum).Tag = "PredictedMinusActual"
            ColNum += 1

            .Columns(ColNum).Tag = "PredictedOverActual"
            ColNum += 1

            ' ColNum has moved one past the last tagged column, hence the minus one. Starting at 0
            ' this stores 62, which is 63 columns in all.
            FeedColsEnd = ColNum - 1
        End With
    End Sub
    ' sets visibility based on the nutrients we are showing
    Private Sub SetFeedColVisibility(ByVal SelectedNutrients As List(Of String))

        ' first set all basic cols to be visible
        With fpsvFeeds
            Dim I As Integer
            ' Columns 0 to 7 are always shown. With tags starting at 0 these are the select,
            ' delete, edit and print columns, then name, type, working price and DM.
            For I = 0 To 7
                .Columns(I).Visible = True
            Next

            ' now set the nutrient cols
            For I = 8 To .ColumnCount - 1
                ' A column from 8 on stays visible if its tag is a selected nutrient or a pricing
                ' name. For example, with only "CP" selected, CP at column 9 and pricing columns
                ' 56 to 62 stay visible while Conc at column 8 is hidden. FeedPricingTags must
                ' already be filled, or every pricing column is hidden too.
                If SelectedNutrients.Contains(.Columns(I).Tag) Or FeedPricingTags.Contains(.Columns(I).Tag) Then
                    ' in list, make visible
                    .Columns(I).Visible = True
                Else
                    .Columns(I).Visible = False
                End If
            Next
        End With
    End Sub
    Private Sub SetupCellTypes()
        ' The extra parentheses pass a copy of FeedColsStart, so the ByRef parameter advances a
        ' temporary and FeedColsStart itself keeps its value.
        SetupFeedColCellTypes((FeedColsStart))
    End Sub

    Private Sub SetupFeedColCellTypes(ByRef ColNum As Integer)
        ' The sequence mirrors SetupFeedColTags from FeedName onward. With FeedColsStart at column
        ' 4, the first column is FeedName as left-aligned text, and each later type lands on its
        ' tagged column. Because ColNum is ByRef, a caller that passes a variable gets it back one
        ' past the last column typed.
        With fpsvFeeds
            .Columns(ColNum).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Columns(ColNum).CellType = GeneralTextCT
            ColNum = ColNum + 1

            ' The second column, FeedType when the start is 4, gets no cell type here and keeps
            ' whatever it already had.
            ColNum = ColNum + 1

            ' The working price at offset 2 is right-aligned. Only this column and the first one
            ' set alignment explicitly.
            .Columns(ColNum).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .Columns(ColNum).CellType = FeedPriceCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedCPCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            ' Offset 25 takes the TDN type and the next two take the NE type, matching
            ' Inputted_TDN, Inputted_NEm and Inputted_NEg. From a start of 4, these are columns 29
            ' to 31.
            .Columns(ColNum).CellType = FeedTDNCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedNECT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedNECT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            ' Offset 33, which is column 37 from a start of 4, uses the PAF type and matches the
            ' PAF tag. The three NE columns after it line up with L1_ME_1X, L1_NEm_1X and
            ' L1_NEg_1X.
            .Columns(ColNum).CellType = FeedPAFCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerDMCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedNECT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedNECT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedNECT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedDensityCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            ' These four skips leave offsets 40 to 43 untyped here. From a start of 4 they are
            ' Purchased, OnFarm, Available and VaryDM.
            ColNum = ColNum + 1

            ColNum = ColNum + 1

            ColNum = ColNum + 1

            ColNum = ColNum + 1

            .Columns(ColNum).CellType = GeneralTextCT
            ColNum = ColNum + 1

            ' The two date-time columns line up with LastUpdateDate and Price_LastUpdateDate, and
            ' the whole-number decimal type after them lines up with FeedID.
            .Columns(ColNum).CellType = GeneralDateTimeCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = GeneralDateTimeCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = GeneralDecimal0CT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = GeneralTextCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = GeneralTextCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = GeneralTextCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = GeneralTextCT
            ColNum = ColNum + 1

            ' The six price-typed columns plus the final per-unit column cover the pricing block
            ' from PredictedValue_DM through PredictedOverActual.
            .Columns(ColNum).CellType = FeedPriceCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedPriceCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedPriceCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedPriceCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedPriceCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedPriceCT
            ColNum = ColNum + 1

            .Columns(ColNum).CellType = FeedValAsPerCT
            ColNum = ColNum + 1

            ' This overwrites the value SetupFeedColTags stored. There are 59 columns from the
            ' start, so a start of 4 gives 62, the same end as the tag layout, while any other
            ' start shifts it.
            FeedColsEnd = ColNum - 1
        End With
    End Sub

    Private Sub SetupRowHeaders()
    End Sub
End Class
