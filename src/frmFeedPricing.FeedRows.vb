' Fills a FarPoint grid with one row per feed, clears those rows again, and routes the grid's
' button clicks and cell edits to handlers. PopulateFeedRows writes each row left to right with a
' running column counter and records FeedNameColNum and FeedColsEnd, which the removal, print and
' change handlers read later. HandleRemoveFeed copies CurrentFeeds into PreviousFeeds and sets
' FeedsListChanging before ReDrawForm, so EraseFeedRows can clear the longer, older row range.
' ButtonsAlreadyHandled is checked before a click is dispatched and set after it, so only the
' first click that sees it False is handled.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Reporting.WinForms

Partial Public Class frmFeedPricing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fds and SelectedFeeds are indexed by the same i that runs over CurrentFeeds, so both must
    ''' hold at least CurrentFeeds.Count items or the loop throws. Each row is written in a fixed
    ''' column order, and the handlers rely on that order.
    ''' </summary>
    Private Sub PopulateFeedRows(ByRef StartRowNum As Integer, StartColNum As Integer, Fds As List(Of clsFeed))

        ' r starts one row above StartRowNum because it is incremented at the top of each pass.
        ' With StartRowNum = 3, the first feed lands on row 3, the second on row 4, and so on.
        Dim r As Integer = StartRowNum - 1
        Dim c As Integer = StartColNum
        Dim i As Integer
        ' Right-aligned numeric cells get 5 units of right padding and left-aligned text cells get
        ' 5 of left padding, so values do not touch the cell borders.
        Dim FeedCellPadding As New CellPadding
        Dim NameCellPadding As New CellPadding
        FeedCellPadding.Right = 5
        NameCellPadding.Left = 5
        Dim PredOverSuppDM As Double

        With fpsvFeeds
            For i = 0 To CurrentFeeds.Count - 1
                r = r + 1
                c = StartColNum
                .Columns(c).Tag = "SelectFeed"
                .Cells(r, c).CellType = modMain.GeneralCheckBoxCT
                .Cells(r, c).Value = SelectedFeeds(i)
                c = c + 1
                .Cells(r, c).CellType = btnDeleteFeedCT
                c = c + 1
                .Cells(r, c).CellType = btnEditFeedCT
                c = c + 1
                .Cells(r, c).CellType = btnPrintFeedCT
                c = c + 1
                .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Left
                .Cells(r, c).CellPadding = NameCellPadding
                .Cells(r, c).Value = Fds(i).Name
                ' The name column's index is stored so HandleRemoveFeed can read the feed name
                ' back from the clicked row. It is StartColNum + 4: after the select checkbox and
                ' the delete, edit and print buttons.
                FeedNameColNum = c
                c = c + 1
                .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Left
                .Cells(r, c).CellPadding = NameCellPadding
                .Cells(r, c).CellType = modMain.comboFeedTypeCT
                .Cells(r, c).Value = Fds(i).FeedType
                c = c + 1
                .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(r, c).CellPadding = FeedCellPadding
                .Cells(r, c).Value = DisplayPerTon(Fds(i).WorkingPrice)
                c = c + 1
                .Cells(r, c).Value = Fds(i).DM
                c = c + 1
                .Cells(r, c).Value = Fds(i).Conc
                c = c + 1
                .Cells(r, c).Value = Fds(i).CP
                c = c + 1
                .Cells(r, c).Value = Fds(i).ADIP
                c = c + 1
                .Cells(r, c).Value = Fds(i).NDIP
                c = c + 1
                .Cells(r, c).Value = Fds(i).NFC
                ' Locked cells here and below (NFC, TFA_DM, the L1 values, the audit fields and
                ' FeedID) are shown but cannot be edited in the grid.
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = Fds(i).NDF
                c = c + 1
                .Cells(r, c).Value = Fds(i).Lignin
                c = c + 1
                .Cells(r, c).Value = Fds(i).Ash
                c = c + 1
                .Cells(r, c).Value = Fds(i).EE
                c = c + 1
                .Cells(r, c).Value = Fds(i).TFA_EE
                c = c + 1
                .Cells(r, c).Value = Fds(i).TFA_DM
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = Fds(i).C12_0
                c = c + 1
                .Cells(r, c).Value = Fds(i).C14_0
                c = c + 1
                .Cells(r, c).Value = Fds(i).C16_0
                c = c + 1
                .Cells(r, c).Value = Fds(i).C16_1
                c = c + 1
                .Cells(r, c).Value = Fds(i).C18_0
                c = c + 1
                .Cells(r, c).Value = Fds(i).C18_1_Trans
                c = c + 1
                .Cells(r, c).Value = Fds(i).C18_1_Cis
                c = c + 1
                .Cells(r, c).Value = Fds(i).C18_2
                c = c + 1
                .Cells(r, c).Value = Fds(i).C18_3
                c = c + 1
                .Cells(r, c).Value = Fds(i).OtherLipid
                c = c + 1
                .Cells(r, c).Value = Fds(i).Inputted_TDN
                c = c + 1
                ' The stored energy value goes through DisplayPerWeight first, and that result is
                ' passed to DisplayEnergy. The same two-step display chain is used for every
                ' energy column.
                .Cells(r, c).Value = DisplayEnergy(DisplayPerWeight(Fds(i).Inputted_NEm))
                c = c + 1
                .Cells(r, c).Value = DisplayEnergy(DisplayPerWeight(Fds(i).Inputted_NEg))
                c = c + 1
                .Cells(r, c).Value = Fds(i).Ca
                c = c + 1
                .Cells(r, c).Value = Fds(i).P
                c = c + 1
                .Cells(r, c).Value = Fds(i).Prot_A_ID
                c = c + 1
                .Cells(r, c).Value = Fds(i).Prot_B1_ID
                c = c + 1
                .Cells(r, c).Value = Fds(i).Prot_B2_ID
                c = c + 1
                .Cells(r, c).Value = Fds(i).PAF
                c = c + 1
                .Cells(r, c).Value = Fds(i).L1_per_TDN_1X
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = DisplayEnergy(DisplayPerWeight(Fds(i).L1_MEng_1X_Conc))
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = DisplayEnergy(DisplayPerWeight(Fds(i).L1_NEm_1X_Conc))
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = DisplayEnergy(DisplayPerWeight(Fds(i).L1_NEg_1X_Conc))
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = ConvertValue("Density", 1, Fds(i).Density)
                c = c + 1
                .Cells(r, c).Value = Fds(i).CoProduct
                c = c + 1
                .Cells(r, c).CellType = modMain.GeneralCheckBoxCT
                .Cells(r, c).Value = Fds(i).Purchased
                c = c + 1
                .Cells(r, c).CellType = modMain.GeneralCheckBoxCT
                .Cells(r, c).Value = Fds(i).OnFarm
                c = c + 1
                .Cells(r, c).CellType = modMain.GeneralCheckBoxCT
                .Cells(r, c).Value = Fds(i).Available
                c = c + 1
                .Cells(r, c).CellType = modMain.GeneralCheckBoxCT
                .Cells(r, c).Value = Fds(i).VaryDM
                c = c + 1
                .Cells(r, c).Value = Fds(i).LastEditedBy
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = Fds(i).LastUpdateDate
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = Fds(i).Price_LastUpdateDate
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = Fds(i).FeedID
                .Cells(r, c).Locked = True
                c = c + 1
                .Cells(r, c).Value = Fds(i).Source
                c = c + 1
                .Cells(r, c).Value = Fds(i).SourceID
                c = c + 1
                .Cells(r, c).Value = Fds(i).Mill_ID
                c = c + 1
                .Cells(r, c).Value = Fds(i).FeedDataSource
                c = c + 1
                ' The seven pricing columns are written only when an analysis exists and this feed
                ' is selected. Otherwise the row ends at FeedDataSource, seven columns short.
                If Not IsNothing(FeedPricing) And SelectedFeeds(i) Then
                    .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(r, c).CellPadding = FeedCellPadding
                    ' The pricing arrays are read by the feed's position i in the list. This is
                    ' why HandleRemoveFeed discards FeedPricing when the list shrinks.
                    .Cells(r, c).Value = DisplayPerTon(FeedPricing.PredictedDepValuesDM(i))
                    .Cells(r, c).Locked = True
                    c = c + 1
                    .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(r, c).CellPadding = FeedCellPadding
                    .Cells(r, c).Value = DisplayPerTon(FeedPricing.SuppliedDepValuesDM(i))
                    .Cells(r, c).Locked = True
                    c = c + 1
                    .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(r, c).CellPadding = FeedCellPadding
                    .Cells(r, c).Value = DisplayPerTon(FeedPricing.PredMinusSuppDepValuesDM(i))
                    .Cells(r, c).Locked = True
                    c = c + 1
                    .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(r, c).CellPadding = FeedCellPadding
                    .Cells(r, c).Value = DisplayPerTon(FeedPricing.PredictedDepValuesAF(i))
                    .Cells(r, c).Locked = True
                    c = c + 1
                    .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(r, c).CellPadding = FeedCellPadding
                    .Cells(r, c).Value = DisplayPerTon(FeedPricing.SuppliedDepValuesAF(i))
                    .Cells(r, c).Locked = True
                    c = c + 1
                    .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(r, c).CellPadding = FeedCellPadding
                    .Cells(r, c).Value = DisplayPerTon(FeedPricing.PredMinusSuppDepValuesAF(i))
                    .Cells(r, c).Locked = True
                    c = c + 1
                    .Cells(r, c).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(r, c).CellPadding = FeedCellPadding
                    PredOverSuppDM = FeedPricing.PredOverSuppDepValuesDM(i)
                    .Cells(r, c).Value = PredOverSuppDM
                    ' The row's predicted-over-supplied ratio is passed to HeatMapColor with the
                    ' analysis minimum and maximum, the fixed 100 and 0, the three colour names
                    ' and 127. The foreground is then forced to black on top of the computed back
                    ' colour.
                    .Cells(r, c).BackColor = HeatMapColor(PredOverSuppDM, FeedPricing.POverSMinDM, 100, 0, FeedPricing.POverSMaxDM, "Red", "White", "LimeGreen", 127)
                    .Cells(r, c).Locked = True
                    .Cells(r, c).ForeColor = Color.Black
                    c = c + 1
                End If
                ' Set on every row, so after the loop it reflects the last row only. If the last
                ' feed is unselected, FeedColsEnd excludes the pricing columns even when earlier
                ' rows have them.
                FeedColsEnd = c - 1
            Next i
        End With

    End Sub

    ''' <summary>
    ''' Clears the feed rows, then resizes the sheet to fit the current list. While
    ''' FeedsListChanging is True the grid still shows the old list, so PreviousFeeds.Count sets how
    ''' many rows to clear. For example, removing one of five feeds clears 5 rows, then with
    ''' FeedRowsStart = 1 sets RowCount to 1 + 4 = 5.
    ''' </summary>
    Private Sub EraseFeedRows()

        Dim StartRowNum As Integer = FeedRowsStart
        Dim LastRowNum As Integer
        If FeedsListChanging Then
            LastRowNum = PreviousFeeds.Count + 0
        Else
            LastRowNum = CurrentFeeds.Count + 0
        End If
        ' Both the row and column counts are capped at the sheet's size, with a floor of 1, so
        ' ClearRange is never asked for more than exists.
        If LastRowNum > fpsvFeeds.RowCount Then LastRowNum = Math.Max(fpsvFeeds.RowCount, 1)
        Dim LastColNum As Integer = MaxColCount - SelectFeedCol
        If LastColNum > fpsvFeeds.ColumnCount Then LastColNum = Math.Max(fpsvFeeds.ColumnCount, 1)
        Try
            If LastRowNum >= 1 And LastColNum >= 1 Then
                ' The final False means formatting and cell types are cleared along with values.
                ' This matters because PopulateFeedRows reassigns checkbox and button cell types
                ' on each redraw.
                fpsvFeeds.ClearRange(FeedRowsStart, SelectFeedCol, LastRowNum, LastColNum, False)
                fpsvFeeds.Cells(FeedRowsStart, SelectFeedCol, LastRowNum - 1, LastColNum - 1).Locked = False
            End If
            ' RowCount is reset from CurrentFeeds even when no range was cleared. Any exception
            ' from clearing or resizing is swallowed, and the grid is left as it was at that
            ' point.
            fpsvFeeds.RowCount = Math.Max(FeedRowsStart + CurrentFeeds.Count + 0, 1)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PopulateFeedTextBoxes()

        ' The last-edited date is shown in a disabled box, so the user sees it but cannot change
        ' it here. The notes box stays editable.
        txtDateLastEdited.Text = CurrentFeed.LastUpdateDate
        txtDateLastEdited.Enabled = False
        txtNotes.Text = CurrentFeed.Notes

    End Sub

    ''' <summary>
    ''' Shows the regression results when an analysis exists and at least one nutrient is selected,
    ''' and blanks all four boxes otherwise. Parameters(0) is the intercept, and Parameters(k) is
    ''' the slope for SelectedNutrients(k - 1).
    ''' </summary>
    Private Sub PopulateFeedAnalysisStatisticsTextBoxes()

        Dim s As String = ""
        Dim i As Integer = 1

        If Not IsNothing(FeedPricing) And SelectedNutrients.Count > 0 Then

            txtRSquared.Text = Format(FeedPricing.RSquared, "0.000")
            txtIntercept.Text = Format(DisplayPerTon(FeedPricing.Parameters(0)), "0.000")
            txtObservations.Text = FeedPricing.Observations
            ' The first slope line is built before the loop so that line breaks go only between
            ' entries. With two nutrients, line one pairs nutrient 0 with Parameters(1), and the
            ' loop adds nutrient 1 with Parameters(2).
            s = SelectedNutrients(i - 1) & " " & Format(DisplayPerTon(FeedPricing.Parameters(i)), "0.000")
            For i = 2 To SelectedNutrients.Count
                s = s & vbCrLf & SelectedNutrients(i - 1) & " " & Format(DisplayPerTon(FeedPricing.Parameters(i)), "0.000")
            Next i
            txtSlopes.Text = s

        Else

            txtRSquared.Text = ""
            txtIntercept.Text = ""
            txtObservations.Text = ""
            txtSlopes.Text = ""

        End If

    End Sub

    Private Sub fpsFeeds_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fpsFeeds.ButtonClicked
        HandleButtonClicked(e.Row, e.Column)

    End Sub

    ''' <summary>
    ''' Dispatches only clicks on a feed row, then compares the column to the select, delete, edit
    ''' and print column indexes. ButtonsAlreadyHandled is set after any click that passes the first
    ''' check, including clicks outside the feed rows.
    ''' </summary>
    Private Sub HandleButtonClicked(row As Integer, col As Integer)
        If Not ButtonsAlreadyHandled Then
            If row >= FeedRowsStart And row <= FeedRowsStart + CurrentFeeds.Count - 1 Then
                If col = SelectFeedCol Then

                    HandleSelectFeed(row)

                ElseIf col = DeleteFeedCol Then

                    HandleRemoveFeed(row)

                ElseIf col = EditFeedCol Then

                    HandleEditFeed(row)

                ElseIf col = PrintFeedCol Then

                    HandlePrintFeed(row)

                End If
            End If

            ButtonsAlreadyHandled = True
        End If
    End Sub

    Private Sub HandleSelectFeed(Row As Integer)

    End Sub

    ''' <summary>
    ''' Finds the feed by the name text in the clicked row, so with duplicate names FindIndex
    ''' returns the first match. The feed is removed only from the in-memory list, and the grid is
    ''' then redrawn.
    ''' </summary>
    Private Sub HandleRemoveFeed(Row As Integer)

        Dim FeedName As String
        Dim FeedNum As Integer

        FeedName = fpsvFeeds.Cells(Row, FeedNameColNum).Text
        FeedNum = CurrentFeeds.FindIndex(Function(X As clsFeed) X.Name = FeedName)

        If FeedNum >= 0 Then

            ' The snapshot and flag must be set before ReDrawForm, because EraseFeedRows reads
            ' them to clear the pre-removal row count. The flag is cleared once the redraw
            ' returns.
            PreviousFeeds = New List(Of clsFeed)(CurrentFeeds)
            FeedsListChanging = True

            CurrentFeeds.RemoveAt(FeedNum)
            ' SelectedFeeds is rebuilt from a list with the same index removed, so the selection
            ' flags stay lined up with CurrentFeeds.
            Dim TempBoolList As List(Of Boolean) = SelectedFeeds.ToList
            TempBoolList.RemoveAt(FeedNum)
            ReDim SelectedFeeds(0 To CurrentFeeds.Count - 1)
            SelectedFeeds = TempBoolList.ToArray
            ' The analysis is indexed by position in the old list, so it is dropped with it.
            FeedPricing = Nothing

            ReDrawForm()

            FeedsListChanging = False
        Else
            'this should never happen
        End If

    End Sub

    Private Sub HandleDeleteFeed(Row As Integer)
        ' Passes CurrentFeed and the "Delete" action to the two-argument overload. The target
        ' comes from CurrentFeed, not from the Row argument.
        HandleDeleteFeed(CurrentFeed, "Delete")

    End Sub

    Private Sub HandleEditFeed(Row As Integer)
        Try
            ' CurFeed is assigned before the edit form is opened by name, so the feed is set when
            ' that form starts. Any exception, and the returned flag, are ignored.
            CurFeed = CurrentFeed
            Dim RetVal As Boolean = OpenFormOfSpecifiedType("frmEditFeed", False, False)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks whether to print all feeds or just the current one, builds a cell-range print job in
    ''' landscape with preview and a print dialog, and prints sheet 0. Frozen columns are set to 0
    ''' for the print and restored to 5 afterwards.
    ''' </summary>
    Private Sub HandlePrintFeed(Row As Integer)
        Dim SI As New PrintInfo
        Dim PM As New PrintMargin
        Dim Mesg As String
        Dim Title As String
        Dim Buttons As MessageBoxButtons
        Dim Icon As MessageBoxIcon
        Dim [Default] As MessageBoxDefaultButton
        Dim Result As DialogResult

        Mesg = "Click " & vbCrLf & vbCrLf & _
               vbTab & "Yes" & vbTab & "to print ALL Feeds" & vbCrLf & vbCrLf & _
               vbTab & "No" & vbTab & " to print JUST " & CurrentFeed.Name & vbCrLf & vbCrLf & _
               vbTab & "Cancel" & vbTab & " to EXIT without printing anything." & vbCrLf
        Title = "Print All Feeds?"
        Buttons = MessageBoxButtons.YesNoCancel
        Icon = MessageBoxIcon.Question
        ' Button2 is No, so pressing Enter prints only the current feed.
        [Default] = MessageBoxDefaultButton.Button2
        Result = MessageBox.Show(Mesg, Title, Buttons, Icon, [Default])

        fpsvFeeds.FrozenColumnCount = 0
        If Result = DialogResult.Yes Then
            'print everything
            SI.ColStart = FeedColsStart
            SI.ColEnd = FeedColsEnd
            SI.RowStart = FeedRowsStart
            SI.RowEnd = FeedRowsStart + CurrentFeeds.Count - 1
        ElseIf Result = DialogResult.No Then
            'just print this one
            SI.ColStart = PrintFeedCol + 1
            SI.ColEnd = FeedColsEnd
            SI.RowStart = CurrentRow
            SI.RowEnd = CurrentRow
        Else
            'cancel
            Exit Sub
        End If
        SI.ShowGrid = False
        SI.ShowRowHeader = PrintHeader.Hide
        SI.UseMax = True
        SI.Preview = True
        SI.ShowPrintDialog = True
        SI.Orientation = PrintOrientation.Landscape
        SI.PrintType = PrintType.CellRange

        ' Create the Margin info entries
        PM.Left = 50
        PM.Right = 50
        PM.Top = 40
        PM.Bottom = 40
        PM.Header = 25
        PM.Footer = 25
        ' FarPoint header codes: /l, /c and /r start the left, centre and right sections; /fn,
        ' /fz, /fb and /fu set font name, size, bold and underline. The sheet name, "Report",
        ' program mode and "Mode" are passed through RM for translation.
        SI.Header = "/l /fn""Arial"" /fz""12"" /fb1 " & ProgramNameMedium & _
    "/c /fn""Arial"" /fz""14"" /fb1 /fu1" & RM.GetString(fpsvFeeds.SheetName) & " " & RM.GetString("Report") & _
    "/r /fn""Arial"" /fz""12"" /fb1 /fu0" & RM.GetString(My.Settings.ProgramMode) & " " & RM.GetString("Mode")
        ' In the footer, /ds inserts the print date, /p the page number and /pc the page count.
        SI.Footer = "/l " & RM.GetString("Printed") & " /ds /c " & RM.GetString("Page") & " /p " & RM.GetString("of") & " /pc"
        SI.Margin = PM
        fpsFeeds.Sheets(0).PrintInfo = SI
        fpsFeeds.PrintSheet(0)
        fpsvFeeds.FrozenColumnCount = 5

    End Sub

    Private Sub HandleAddFeed()
        HandleCreateFeed()

    End Sub

    Public Sub AddFeeds(ByVal FeedsToAdd As List(Of clsFeed))


    End Sub

    Private Sub InitializeExpandOrContractRows()

    End Sub

    ''' <summary>
    ''' Sets each column's width to its preferred width plus 5. It covers all columns unless a range
    ''' is given. EndColNum is raised to at least 2, so columns 0 to 2 are always sized even on a
    ''' narrower request or sheet.
    ''' </summary>
    Private Sub AutoSizeAllColumnsInFPSheet(ByRef FarPointSpread As FpSpread, _
SheetIndex As Integer, _
Optional ByVal FirstCol As Integer = -1, _
Optional ByVal LastCol As Integer = -1)

        Dim SheetWidth As Single
        Dim OrigSheetWidth As Single
        Dim ColWidth As Single
        Dim MinSpace As Single = 5
        Dim a As Integer
        Dim StartColNum As Integer
        Dim EndColNum As Integer
        Dim DebugStr As String = ""
        Dim TotalFixedColWidth As Single
        Dim TotalNondefaultWidth As Single

        If FirstCol = -1 Then
            StartColNum = 0
        Else
            StartColNum = FirstCol
        End If
        If LastCol = -1 Then
            EndColNum = FarPointSpread.Sheets(SheetIndex).ColumnCount - 1
        Else
            EndColNum = LastCol
        End If

        If EndColNum < 2 Then EndColNum = 2

        ' An exception ends the loop silently, and columns already sized keep their new widths.
        Try
            For a = StartColNum To EndColNum

                ColWidth = FarPointSpread.Sheets(SheetIndex).GetPreferredColumnWidth(a, True)
                ColWidth = ColWidth + MinSpace
                FarPointSpread.Sheets(SheetIndex).Columns(a).Width = ColWidth

            Next a

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets each column-header row's height to its preferred height, over all header rows unless a
    ''' range is given. An exception stops the loop silently, as in the column version.
    ''' </summary>
    Private Sub AutoSizeColumnHeaderRows(ByRef FarPointSpread As FpSpread, SheetIndex As Integer, Optional ByVal FirstRow As Integer = -1, Optional ByVal LastRow As Integer = -1)

        Dim rh As Single
        Dim StartRow As Integer
        Dim EndRow As Integer
        Dim i As Integer

        If FirstRow = -1 Then
            StartRow = 0
        Else
            StartRow = FirstRow
        End If
        If LastRow = -1 Then
            EndRow = FarPointSpread.Sheets(SheetIndex).ColumnHeader.RowCount - 1
        Else
            EndRow = LastRow
        End If

        Try
            For i = StartRow To EndRow
                rh = FarPointSpread.Sheets(SheetIndex).ColumnHeader.Rows(i).GetPreferredHeight()
                FarPointSpread.Sheets(SheetIndex).ColumnHeader.Rows(i).Height = rh
            Next i
        Catch ex As Exception

        End Try

    End Sub

    Private Sub InitializeComboBoxValues()


    End Sub

    ''' <summary>
    ''' PopulatingCLB is True while both selectors are filled from saved settings, and False again
    ''' afterwards even if either step fails.
    ''' </summary>
    Private Sub InitializeCheckedListBoxValues()

        Dim TempStr As String = ""
        Dim SelectedFeedTypes As String() = New String() {""}

        PopulatingCLB = True

        ' Each selector has its own Try, so a failure in the feed-types list still lets the
        ' nutrients list load. The user gets a translated message naming the selector and the
        ' exception text.
        Try
            SelectedFeedTypes = {""}
            SelectedFeedTypes = My.Settings.frmFeedPricingSelectedFeedTypes.Cast(Of String).ToArray
            PopulateFeedTypesSelectorCLB(clbFeedsSelector, SelectedFeedTypes)
        Catch ex As Exception
            TempStr = RM.GetString("An error occurred in the Feed Pricing screen while setting up the Feed Types Selector.") & vbCrLf & vbCrLf & _
                RM.GetString("The exception was:") & vbCrLf & vbCrLf & _
                ex.Message
            MsgBox(TempStr, MsgBoxStyle.OkOnly, RM.GetString("Exception Setting Up Feed Types Selector"))
        End Try

        Try
            SelectedFeedTypes = {""}
            ' The same array variable is reused to hold the saved nutrient names before they are
            ' passed to the nutrients selector.
            SelectedFeedTypes = My.Settings.frmFeedPricingSelectedNutrients.Cast(Of String).ToArray
            PopulateNutrientsSelectorCLB(clbNutrientsSelector, SelectedFeedTypes)
        Catch ex As Exception
            TempStr = RM.GetString("An error occurred in the Feed Pricing screen while setting up the Nutrients Selector.") & vbCrLf & vbCrLf & _
                RM.GetString("The exception was:") & vbCrLf & vbCrLf & _
                ex.Message
            MsgBox(TempStr, MsgBoxStyle.OkOnly, RM.GetString("Exception Setting Up Nutrients Selector"))
        End Try

        PopulatingCLB = False

    End Sub

    Private Sub frmFeedPricing_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Records that the form has been displayed, in a form-level flag.
        FormShown = True

    End Sub

    Private Sub frmFeedPricing_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Records that the form has begun closing, in a form-level flag.
        FormIsClosing = True

    End Sub

    ''' <summary>
    ''' An edit inside a feed row's data columns goes to FeedDataChanged. An edit to the select
    ''' column is ignored here. Any other edited cell only triggers an information message; this
    ''' handler takes no other action on it.
    ''' </summary>
    Private Sub fpsFeeds_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles fpsFeeds.Change

        Dim col As Integer
        Dim row As Integer
        Dim r As Integer
        Dim s As String

        col = e.Column
        row = e.Row

        ' The column range ends at FeedColsEnd, which PopulateFeedRows took from the last feed
        ' row. That decides whether an edit in the pricing columns counts as feed data.
        If row >= FeedRowsStart And row <= FeedRowsStart + CurrentFeeds.Count - 1 _
                And (col >= FeedColsStart And col <= FeedColsEnd) Then
            FeedDataChanged(row, col)
        ElseIf row >= FeedRowsStart And row <= FeedRowsStart + CurrentFeeds.Count - 1 _
                And col = SelectFeedCol Then
            Exit Sub
        Else
            s = RM.GetString("You have edited a cell that should Not be edited.  Any changes will be discarded.")
            r = MessageBox.Show(s, RM.GetString("Cell Not Editable"), MessageBoxButtons.OK, _
                                MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If

    End Sub

End Class
