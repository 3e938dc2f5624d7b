' Prepares the feed pricing screen as it opens. The Load handler shows a busy message in the main
' form's status label, then applies the font, size, text, tool tips and the saved nutrient and
' feed-type choices before loading feeds. LoadFeeds filters the feed list by those saved feed
' types and fills the shared lists (Feeds, CurrentFeeds, PreviousFeeds, SelectedFeeds) and the
' current and previous row, feed and ID that later code reads. If loading fails, the label is
' restored and the form closes; otherwise the combo boxes and checked lists are filled, the form
' is redrawn and row heights are set. SetupFpSpread sizes the grid from CurrentFeeds and runs the
' cell, header and key-mapping helpers, so it depends on those lists already being built.
Partial Public Class frmFeedPricing
    Inherits System.Windows.Forms.Form

    Private Sub frmFeedPricing_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Kept so the status label's colour can be put back on both the failure path and the
        ' normal path.
        Dim OldBackColor As Color = FormMain.TSSLabelMain.BackColor
        FormMain.TSSLabelMain.Text = RM.GetString("Loading Feed Pricing Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki

        Me.Cursor = Cursors.WaitCursor
        Me.Font = My.Settings.ProgramFont
        SetupFormSizeLocState()
        SetupFormText()
        SetupToolTips()
        ' This must come before LoadFeeds, because the feed filter there reads SelectedFeedTypes.
        GetSavedSelections()

        If Not LoadFeeds() Then
            FormMain.TSSLabelMain.BackColor = OldBackColor
            FormMain.TSSLabelMain.Text = ""
            ' Close is posted through BeginInvoke so it runs after Load returns, rather than
            ' tearing the form down in the middle of its own Load event.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        InitializeComboBoxValues()
        InitializeCheckedListBoxValues()
        ReDrawForm()
        ' Rows 0 through RowCount - 1 cover every row of the sheet, each scaled by the saved
        ' height multiplier.
        SetRowHeights(fpsvFeeds, 0, fpsvFeeds.RowCount - 1, My.Settings.RowHeightMultiplier)
        fpsFeeds.Refresh()

        FormMain.TSSLabelMain.BackColor = OldBackColor
        FormMain.TSSLabelMain.Text = ""

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SetupFormText()

        Me.Text = RM.GetString("Feed Pricing Analysis")
        lblFeedsSelector.Text = RM.GetString("Feed Types") & vbCrLf & RM.GetString("Selector")
        lblNutrientsSelector.Text = RM.GetString("Nutrients") & vbCrLf & RM.GetString("Selector")
        lblRSquared.Text = RM.GetString("R Squared")
        ' The result boxes are disabled so they only display analysis output.
        txtRSquared.Enabled = False
        lblIntercept.Text = RM.GetString("Intercept")
        txtIntercept.Enabled = False
        lblObservations.Text = RM.GetString("Observations")
        txtObservations.Enabled = False
        ' The currency symbol is placed before the translated "per Unit" text, so the slopes read
        ' as money per unit of nutrient.
        lblSlopes.Text = RM.GetString("Slopes") & vbCrLf & "(" & CurrencySymbol & " " & RM.GetString("per Unit") & ")"
        lblDateLastEdited.Text = RM.GetString("Last Updated")
        txtDateLastEdited.Enabled = False
        lblNotes.Text = RM.GetString("Notes")
        lblNotes.Enabled = False
        btnAnalyzeFeeds.Text = RM.GetString("Analyze") & vbCrLf & RM.GetString("Feeds")
        lblFeedPriceAnalysisResults.Text = RM.GetString("Feed Pricing Analysis Statistics")
        lblFeedPriceAnalysisResults.Font = My.Settings.ProgramFontEmphatic
        lblFeedPriceAnalysisResults.BackColor = Color.LightBlue
        lblFeedPriceAnalysisResults.BorderStyle = BorderStyle.FixedSingle
        lblFeedDetails.Text = RM.GetString("Feed Details")
        lblFeedDetails.Font = My.Settings.ProgramFontEmphatic
        lblFeedDetails.BackColor = Color.LightSeaGreen
        lblFeedDetails.BorderStyle = BorderStyle.FixedSingle

    End Sub

    Private Sub SetupToolTips()
        ToolTip1.SetToolTip(lblDateLastEdited, RM.GetString("Date Last Updated"))
        ToolTip1.SetToolTip(txtDateLastEdited, RM.GetString("Date Last Updated"))
        ToolTip1.SetToolTip(lblNotes, RM.GetString("Feed Notes.  As long as desired."))
        ToolTip1.SetToolTip(txtNotes, RM.GetString("Feed Notes.  As long as desired."))
        ToolTip1.SetToolTip(btnAnalyzeFeeds, RM.GetString("Analyze Selected Feeds"))
        ToolTip1.SetToolTip(lblFeedsSelector, RM.GetString("Select Feeds to Analyze by Feed Type"))
        ToolTip1.SetToolTip(clbFeedsSelector, RM.GetString("Select Feeds to Analyze by Feed Type"))
        ToolTip1.SetToolTip(lblNutrientsSelector, RM.GetString("Select the Nutrients to Analyze"))
        ToolTip1.SetToolTip(clbNutrientsSelector, RM.GetString("Select the Nutrients to Analyze"))
        ToolTip1.SetToolTip(lblRSquared, RM.GetString("R Squared Value of the Analysis.") & vbCrLf & RM.GetString("Indicates quality of fit."))
        ToolTip1.SetToolTip(txtRSquared, RM.GetString("R Squared Value of the Analysis.") & vbCrLf & RM.GetString("Indicates quality of fit."))
        ToolTip1.SetToolTip(lblIntercept, RM.GetString("Intercept Value of the Analysis"))
        ToolTip1.SetToolTip(txtIntercept, RM.GetString("Intercept Value of the Analysis"))
        ToolTip1.SetToolTip(lblObservations, RM.GetString("Number of Observations (Feeds) in the Analysis"))
        ToolTip1.SetToolTip(txtObservations, RM.GetString("Number of Observations (Feeds) in the Analysis"))
        ToolTip1.SetToolTip(lblSlopes, RM.GetString("Slope Values for the Analysis.") & vbCrLf & RM.GetString("Strength of affect of each Nutrient on the Predicted Value."))
        ToolTip1.SetToolTip(txtSlopes, RM.GetString("Slope Values for the Analysis.") & vbCrLf & RM.GetString("Strength of affect of each Nutrient on the Predicted Value."))

    End Sub

    Public Sub GetSavedSelections()
        ' The saved settings collections are copied into new lists, so later edits to these lists
        ' are separate from the settings objects.
        SelectedNutrients = My.Settings.frmFeedPricingSelectedNutrients.Cast(Of String).ToArray.ToList
        SelectedFeedTypes = My.Settings.frmFeedPricingSelectedFeedTypes.Cast(Of String).ToArray.ToList
    End Sub

    Private Function LoadFeeds() As Boolean
        Dim FeedIndex As Integer
        Try
            Feeds = modMain.FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds", DBSortOrder.NameAscending)        ' This is global because it is used to print the subreports.
            ' A new feed list drops the analysis made for the old one (indexed by position in it).
            FeedPricing = Nothing
            If Feeds.Count > 0 Then
                CurrentFeeds = New List(Of clsFeed)
                For Each tmpFeed As clsFeed In Feeds
                    ' IndexOf is used only as a membership test, so a feed is kept when its type
                    ' is one of the saved feed types.
                    FeedIndex = SelectedFeedTypes.IndexOf(tmpFeed.FeedType)
                    If FeedIndex >= 0 Then
                        CurrentFeeds.Add(tmpFeed)
                    End If
                Next

                ' If no feed type matches, the first feed in name order is kept. This ensures
                ' CurrentFeeds is never empty and that index 0 below exists.
                If CurrentFeeds.Count = 0 Then
                    CurrentFeeds.Add(Feeds(0))
                End If

                ' SelectedFeeds holds one flag per entry in CurrentFeeds, all starting True. For
                ' example, three current feeds give flags 0 to 2, all set.
                ReDim SelectedFeeds(CurrentFeeds.Count - 1)
                For FeedIndex = 0 To CurrentFeeds.Count - 1
                    SelectedFeeds(FeedIndex) = True
                Next

                ' This is a separate copy, so later changes to CurrentFeeds don't reach
                ' PreviousFeeds.
                PreviousFeeds = New List(Of clsFeed)(CurrentFeeds)    ' Global
                ' The last-used feed is found again by its saved ID. Its sheet row is offset by
                ' FeedRowsStart, so index 2 with FeedRowsStart 1 gives row 3.
                FeedIndex = CurrentFeeds.FindIndex(Function(x As clsFeed) x.FeedID = My.Settings.CurrentFeedID)
                If FeedIndex >= 0 Then
                    CurrentRow = FeedRowsStart + FeedIndex
                    CurrentFeed = CurrentFeeds(FeedIndex)
                    CurrentProFeedID = CurrentFeed.ID
                    PreviousRow = FeedRowsStart + FeedIndex
                    PreviousFeed = CurrentFeed
                    PreviousProFeedID = CurrentFeed.ID
                Else
                    ' When the saved feed is no longer in the filtered list, the first row and the
                    ' first feed become both current and previous.
                    CurrentRow = FeedRowsStart
                    CurrentFeed = CurrentFeeds(0)
                    CurrentProFeedID = CurrentFeed.ID
                    PreviousRow = FeedRowsStart
                    PreviousFeed = CurrentFeed
                    PreviousProFeedID = CurrentFeed.ID
                End If
            Else            ' No Feeds in the database for this operation or list, or filter removed them (Diets, whatever)
                Feeds.Add(CurrentFeed)          ' Need to add the default feed to Feeds so the report can run.
                CurrentFeeds = New List(Of clsFeed)(Feeds)      ' Needed to
                PreviousFeeds = New List(Of clsFeed)(Feeds)     ' Avoid Errors
                PreviousFeed = CurrentFeed                      ' Induced by Change
                CurrentRow = FeedRowsStart                      ' Process and
                PreviousRow = FeedRowsStart                     ' Various boxes
                CurrentProFeedID = CurrentFeed.ID
                PreviousProFeedID = CurrentFeed.ID
                ' Here CurrentFeeds holds only the one added feed, so SelectedFeeds gets a single
                ' True flag.
                ReDim SelectedFeeds(CurrentFeeds.Count - 1)
                For FeedIndex = 0 To CurrentFeeds.Count - 1
                    SelectedFeeds(FeedIndex) = True
                Next
            End If
        Catch Ex As Exception
            ' The error is reported and False returned, so the Load handler closes the screen
            ' instead of carrying on with whatever state the globals were left in.
            Dim ErrMsg As String
            ErrMsg = RM.GetString("An Error occurred In the Feed Pricing screen While loading the Feeds.  The screen cannot be opened without valid Feeds.  Please ensure that you have at least one valid Feed, Then Try again.") & vbCrLf & vbCrLf &
                     RM.GetString("The exception was:") & vbCrLf & vbCrLf & Ex.Message
            MsgBox(ErrMsg, MsgBoxStyle.OkOnly, RM.GetString("Exception Loading Feeds"))
            Return False
        End Try
        Return True
    End Function

    Public Sub SetupFpSpread()
        With fpsFeeds
            .HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .Font = My.Settings.ProgramFont
            .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
            .TextTipDelay = 1000
        End With

        With fpsvFeeds
            .Rows(0).Font = My.Settings.ProgramFont
            .Protect = True
            .SheetName = RM.GetString("Feed Pricing Analysis")
            .LockForeColor = My.Settings.LockedCellForegroundColor
            ' There is one row per feed after the leading rows, and never fewer than one. For
            ' example, FeedRowsStart 2 with 5 feeds gives 7 rows.
            MaxRowCount = Math.Max(FeedRowsStart + CurrentFeeds.Count + 0, 1)
            .RowCount = MaxRowCount
            .ColumnCount = MaxColCount
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor

            ' Alignment is applied after RowCount and ColumnCount are set, so the cell range
            ' covers the full sheet.
            .Cells(0, 0, .Rows.Count - 1, .Columns.Count - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(0, 0, .Rows.Count - 1, .Columns.Count - 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            .ColumnHeaderVisible = True
            .RowHeaderVisible = True

            ' The first five columns stay in view while the sheet scrolls sideways.
            .FrozenColumnCount = 5

            .Rows(0, .RowCount - 1).Resizable = True            ' Allow the row to be resized
            .Columns(0, .ColumnCount - 1).Resizable = True      ' Allow the column to be resized
            ' These helpers run after the row and column counts are fixed, so the cells they
            ' address already exist.
            SetupInputMap()
            SetupButtonCellTypes()
            SetupComboCellTypes()
            SetupTags()
            SetupCellTypes()
            SetupRowHeaderCols()
            SetupColumnHeaders(FeedColsStart)

            ' Automatic sorting and sort arrows are enabled only on the feed columns, from
            ' FeedColsStart through FeedColsEnd.
            For FeedIndex As Integer = FeedColsStart To FeedColsEnd
                .Columns(FeedIndex).ShowSortIndicator = True
                .Columns(FeedIndex).AllowAutoSort = True
            Next

        End With

    End Sub

    Private Sub SetupInputMap()
        Dim iMap As New FarPoint.Win.Spread.InputMap

        iMap = fpsFeeds.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        ' This changes the grid's own map for the case where focus is inside it, so pressing Enter
        ' moves to the next column instead of the default move.
        iMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)

    End Sub

End Class
