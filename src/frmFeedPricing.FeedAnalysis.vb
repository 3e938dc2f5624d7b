' Drives the feeds grid and the selector lists on the feed pricing form. It tracks the current row
' and column of the spread, turns clicks in button columns into actions, and reruns the pricing
' regression on request. Cell clicks and cell entries both update CurrentCol and PreviousCol, and
' when the row lies inside the feed rows they call FeedCellEntered, which moves the current feed,
' saves it in settings and refills the text boxes. A column sort sets SpreadIsAutoSorting, which
' the next EnterCell consumes to reselect the current feed by name. Changing either checklist
' rebuilds its selection, saves it to settings, discards FeedPricing and redraws; the Analyze
' button checks counts and prices before building a new clsFeedPricing.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class frmFeedPricing
    Inherits System.Windows.Forms.Form

    Private Sub fpsFeeds_CellClick(sender As Object, e As CellClickEventArgs) Handles fpsFeeds.CellClick
        Dim Col As Integer
        Dim Row As Integer
        Dim ColTag As String
        Dim ProFeedID As String

        ' A click ends any pending sort state, so the next EnterCell is handled as a normal move
        ' rather than as the reselect that follows a sort.
        SpreadIsAutoSorting = False

        If e.RowHeader = True Then
            LastCellClickedType = ClickedCellType.RowHeader
        ElseIf e.ColumnHeader = True Then
            LastCellClickedType = ClickedCellType.ColumnHeader
        Else
            LastCellClickedType = ClickedCellType.NormalCell
        End If

        Col = e.Column
        Row = e.Row

        ColTag = fpsvFeeds.Columns(e.Column).Tag

        ' A row header click leaves CurrentCol and CurrentColTag alone, so a later button check
        ' still uses the column that was current before the click.
        If (ColTag <> CurrentColTag) Or (Col <> CurrentCol) Then
            If LastCellClickedType <> ClickedCellType.RowHeader Then
                PreviousCol = CurrentCol
                PreviousColTag = CurrentColTag

                CurrentCol = Col
                CurrentColTag = ColTag
            End If
        End If

        ProFeedID = fpsvFeeds.Rows(Row).Tag()

        If ProFeedID <> CurrentProFeedID Then
            ' The feed rows run from FeedRowsStart through FeedRowsStart + CurrentFeeds.Count - 1;
            ' for example, FeedRowsStart 2 with 5 feeds gives rows 2 to 6. Rows outside that
            ' range, such as the AddFeed row, never change the current feed.
            If (Row >= FeedRowsStart) And (Row <= FeedRowsStart + CurrentFeeds.Count - 1) Then
                If (Col >= SelectFeedCol) And (Col <= FeedColsEnd) Then

                    ' Activating the Feeds tab in the tab control causes a entercell event.

                    FeedCellEntered(Row)

                End If
            End If
        End If

        ' The test uses CurrentColTag rather than ColTag. After a row header click this is still
        ' the previous column's tag, so a button column can fire again. An AddFeed row acts as a
        ' button only when a normal cell was clicked.
        If (CurrentColTag = "SelectFeed") Or (CurrentColTag = "DeleteFeed") Or (CurrentColTag = "EditFeed") Or (CurrentColTag = "PrintFeed") Or
            ((fpsvFeeds.Rows(Row).Tag() = "AddFeed") And (LastCellClickedType = ClickedCellType.NormalCell)) Then
            HandleButtonClicked(Row, CurrentCol)
        End If

    End Sub

    Private Sub fpsFeeds_EnterCell(sender As Object, e As EnterCellEventArgs) Handles fpsFeeds.EnterCell
        Dim Row As Integer
        Dim Col As Integer
        Dim ColTag As String
        Dim ProFeedID As String

        Col = e.Column
        Row = e.Row

        ColTag = fpsvFeeds.Columns(e.Column).Tag

        ' Same column tracking as in CellClick. LastCellClickedType still holds the kind of the
        ' last click or sort, because entering a cell does not change it.
        If (ColTag <> CurrentColTag) Or (Col <> CurrentCol) Then
            If LastCellClickedType <> ClickedCellType.RowHeader Then
                PreviousCol = CurrentCol
                PreviousColTag = CurrentColTag

                CurrentCol = Col
                CurrentColTag = ColTag
            End If
        End If

        ' Set by AutoSortingColumn, this skips the usual row handling after a sort. The current
        ' feed's row is found again by name in the feed-name column and made active in CurrentCol,
        ' so the selection follows the feed to its new position.
        If SpreadIsAutoSorting Then
            SpreadIsAutoSorting = False
            SetActiveCellByFeedName(fpsFeeds, 0, 0, CurrentFeed.Name, CurrentCol, FeedNameColNum)
            fpsFeeds.Focus()
            Exit Sub
        End If

        ProFeedID = fpsvFeeds.Rows(Row).Tag()

        If ProFeedID <> CurrentProFeedID Then
            If (Row >= FeedRowsStart) And (Row <= FeedRowsStart + CurrentFeeds.Count - 1) Then
                If (Col >= SelectFeedCol) And (Col <= FeedColsEnd) Then

                    ' Activating the Feeds tab in the tab control causes a entercell event.

                    FeedCellEntered(Row)

                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Makes the feed in EnteredRow current, using the ProFeedID stored in the row's Tag. The old
    ''' row, feed and ID are copied to the Previous fields first. If GetFeed finds no feed for the
    ''' ID, CurrentRow has already moved, but CurrentFeed and CurrentProFeedID keep their old values
    ''' and nothing is saved.
    ''' </summary>
    Public Sub FeedCellEntered(EnteredRow As Integer)
        Dim ProFeedID As String

        ProFeedID = fpsvFeeds.Rows(EnteredRow).Tag()

        If ProFeedID <> CurrentProFeedID Then

            PreviousRow = CurrentRow
            PreviousFeed = CurrentFeed
            PreviousProFeedID = CurrentProFeedID

            CurrentRow = EnteredRow

            If IsNothing(GetFeed(CurrentFeeds, ProFeedID)) Then Exit Sub

            CurrentFeed = GetFeed(CurrentFeeds, ProFeedID)

            ' The chosen feed's ID and name are saved to user settings at once, on every change of
            ' feed.
            My.Settings.CurrentFeedID = CurrentFeed.FeedID
            My.Settings.CurrentFeedName = CurrentFeed.Name
            My.Settings.Save()

            CurrentProFeedID = ProFeedID

            ' The text boxes are refilled only after CurrentFeed and CurrentProFeedID are both
            ' set.
            PopulateFeedTextBoxes()
        End If

    End Sub

    Private Sub frmFeedPricing_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter, MyBase.Activated
        Dim RW As RefreshWhat

        ' RefreshWht selects the work to do: 2 redraws, 3 reloads the feeds and then redraws, and
        ' 0 returns at once without bringing the form to the front. Any other value does nothing
        ' more than the reset below.
        Select Case RefreshWht
            Case 0
                Exit Sub
            Case 2
                ReDrawForm()

            Case 3
                LoadFeeds()
                ReDrawForm()
        End Select

        ' The flag is cleared so that later Enter, Activated or GotFocus events do not repeat the
        ' reload.
        RefreshWht = 0
        Me.BringToFront()

    End Sub

    Private Sub frmFeedPricing_GotFocus(sender As Object, e As EventArgs) Handles MyBase.GotFocus
        ' Same as the Enter handler, except that case 0 still resets the flag and brings the form
        ' to the front.
        Select Case RefreshWht
            Case 0
            Case 2
                ReDrawForm()

            Case 3
                LoadFeeds()
                ReDrawForm()
        End Select

        RefreshWht = 0
        Me.BringToFront()

    End Sub

    Private Sub frmFeedPricing_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp

    End Sub

    Private Sub frmFeedPricing_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ' Clears the shared reference, so IsNothing checks on it, like those used below for other
        ' forms, treat this form as closed.
        FormFeedPricing = Nothing
    End Sub

    Private Sub frmFeedPricing_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        LastKeyCharPressed = e.KeyChar
    End Sub
    ''' <summary>
    ''' Asks each open related form to reload. A form's RefreshWht is raised to ReLoad only when it
    ''' is lower, so a larger pending value is never replaced by a smaller one. Forms that are not
    ''' open are skipped, and the day steps form is included only in Projection mode.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus()
        Dim RW As RefreshWhat

        RW = RefreshWhat.ReLoad
        If IsNothing(FormFeeds) = False Then
            If RW > FormFeeds.RefreshWht Then FormFeeds.RefreshWht = RW
        End If

        RW = RefreshWhat.ReLoad
        If IsNothing(FormRecipe) = False Then
            If RW > FormRecipe.RefreshWht Then FormRecipe.RefreshWht = RW
        End If

        RW = RefreshWhat.ReLoad
        If IsNothing(FormCattleGroups) = False Then
            If RW > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = RW
        End If

        RW = RefreshWhat.ReLoad
        If IsNothing(FormSimulation) = False Then
            If RW > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = RW
        End If

        If My.Settings.ProgramMode = "Projection" Then
            RW = RefreshWhat.ReLoad
            If IsNothing(FormDaySteps) = False Then
                If RW > FormDaySteps.RefreshWht Then FormDaySteps.RefreshWht = RW
            End If

        End If

    End Sub

    Private Sub TSBImportFeeds_Click(sender As Object, e As EventArgs)
        Dim WasOpen As Boolean

        ' A wait cursor is shown while the import form is being opened, and the default cursor is
        ' restored afterwards.
        Me.Cursor = Cursors.WaitCursor

        WasOpen = OpenFormOfSpecifiedType("frmImportFeeds", False, False)

        Me.Cursor = Cursors.Default

        Exit Sub

    End Sub

    ''' <summary>
    ''' Records the sort column and direction, and sets the flag that the next EnterCell consumes.
    ''' LastCellClickedType becomes OtherCell so that an earlier row header click does not block
    ''' column tracking in that EnterCell.
    ''' </summary>
    Private Sub fpsFeeds_AutoSortingColumn(sender As Object, e As AutoSortingColumnEventArgs) Handles fpsFeeds.AutoSortingColumn
        AutoSortColNum = e.Column
        AutoSortAscending = e.Ascending

        SpreadIsAutoSorting = True

        LastCellClickedType = ClickedCellType.OtherCell
        AutoSortCalledByCode = False

    End Sub
    Private Sub fpsFeeds_AutoSortedColumn(sender As Object, e As AutoSortedColumnEventArgs) Handles fpsFeeds.AutoSortedColumn

    End Sub
    Private Sub SetActiveCellByProFeedID(Sheet As SheetView, ProFeedID As String, ColNum As Integer)
        Dim RowIndex As Integer

        ' The row is located through the Rows indexer with the ProFeedID string as the key, and
        ' its index gives the row to activate.
        RowIndex = Sheet.Rows(ProFeedID).Index
        Sheet.SetActiveCell(RowIndex, ColNum)
    End Sub
    Private Sub SetActiveCellByProFeedID(Sheet As SheetView, ProFeedID As String, ColTag As String)
        Dim Rw As Integer = -1
        Dim Cl As Integer = -1

        ' This overload finds the row by searching sheet 0 of fpsFeeds for CurrentFeed.Name,
        ' starting at row 0 and column 3. It then activates that row in CurrentCol on the given
        ' sheet.
        fpsFeeds.Search(0, CurrentFeed.Name, False, True, False, False, 0, 3, Rw, Cl)

        ' Rw and Cl start at -1 and stay negative when the search finds nothing, so no cell is
        ' activated and the view does not scroll.
        If Rw >= 0 And Cl >= 0 Then
            Sheet.SetActiveCell(Rw, CurrentCol)
            fpsFeeds.ShowRow(0, Rw, VerticalPosition.Center)
        End If

    End Sub
    Private Sub SetActiveCellByFeedName(Spread As FpSpread, SheetIndex As Integer, RowViewPortIndex As Integer, FeedName As String, ColNum As Integer, FeedNameColIndex As Integer)
        Dim Rw As Integer = -1
        Dim Cl As Integer = -1

        ' Searches the given sheet for FeedName, starting at row 0 and FeedNameColIndex. The
        ' matched row is made active in ColNum and scrolled to the vertical centre of row viewport
        ' 0.
        Spread.Search(SheetIndex, FeedName, False, True, False, False, 0, FeedNameColIndex, Rw, Cl)

        If Rw >= 0 And Cl >= 0 Then
            Spread.Sheets(SheetIndex).SetActiveCell(Rw, ColNum)
            Spread.ShowRow(0, Rw, VerticalPosition.Center)
        End If

    End Sub

    Private Sub btnAnalyzeFeeds_Click(sender As Object, e As EventArgs) Handles btnAnalyzeFeeds.Click
        Dim Msg As String

        Msg = ""

        ' SelectedFeeds must be rebuilt before it is counted, so the count matches the grid's
        ' current check state.
        BuildSelectedFeeds()

        SelectedFeedsCount = GetCountInBooleanArray(SelectedFeeds, True)

        ' The checks run in a fixed order, and each failure discards FeedPricing. The regression
        ' needs at least one nutrient and more selected feeds than nutrients; for example, 3
        ' nutrients need 4 or more selected feeds.
        If SelectedNutrients.Count <= 0 Then
            Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & vbCrLf & vbCrLf & RM.GetString("There are no Nutrients selected.") & vbCrLf & vbCrLf & RM.GetString("Please select at least one Nutrient, and at least one more Feed than the number of Nutrients, and try again.") & vbCrLf
            MsgBox(Msg, MsgBoxStyle.OkOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
            FeedPricing = Nothing
        ElseIf (CurrentFeeds.Count <= 0) Or (SelectedFeedsCount <= 0) Then
            ' This Info is displayed in the leftmost column of the grid. The input requirements are
            ' displayed in the empty Feed cells, not the Nutrient cells, and if a feed is not selected
            ' all of the input values are deleted, with only the ProFeedID remaining.
            Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & vbCrLf & vbCrLf & RM.GetString("There are no Feeds selected for analysis.")
            MsgBox(Msg, MsgBoxStyle.OkOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
            FeedPricing = Nothing
        ElseIf SelectedFeedsCount < SelectedNutrients.Count + 1 Then
            Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & vbCrLf & vbCrLf & RM.GetString("There must be at least one more Feed than the number of Nutrients selected.") & vbCrLf & vbCrLf & RM.GetString("Please add Feeds or remove Nutrients and try again.") & vbCrLf
            MsgBox(Msg, MsgBoxStyle.OkOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
            FeedPricing = Nothing
        Else
            Dim ErrorFds As New List(Of clsFeed)

            ' Every feed in CurrentFeeds is checked for its price, whether or not it is selected.
            ' If any price is bad, FeedPricing keeps its previous value and the form is not
            ' redrawn.
            ErrorFds = CheckForBadPrices(CurrentFeeds)

            If ErrorFds.Count = 0 Then
                ' Instantiating an instance of the FeedPricing class automatically performs the
                ' regression analysis and saves the coefficients and statistics in the class
                FeedPricing = New clsFeedPricing(CurrentFeeds, "WorkingPrice_DM", SelectedNutrients, SelectedFeeds)
                ' A failed regression leaves no result object, so the form is redrawn only when
                ' valid coefficients exist.
                If FeedPricing.RegressionFailed = True Then
                    FeedPricing = Nothing
                Else
                    ReDrawForm()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Collects every feed whose WorkingPrice is zero or negative and shows one message listing
    ''' each name with its price in currency format. It returns the list, which is empty when all
    ''' prices are positive, and the caller runs the analysis only on an empty list.
    ''' </summary>
    Public Function CheckForBadPrices(Fds As List(Of clsFeed)) As List(Of clsFeed)
        Dim ErrorFeeds As New List(Of clsFeed)
        Dim Msg1 As String
        Dim Fmt As String
        Dim Msg3 As String
        Dim Msg As String
        Dim Caption As String = ""

        For Each Fd In Fds
            If Fd.WorkingPrice <= 0 Then
                ErrorFeeds.Add(Fd)
                Caption &= vbTab & Fd.Name & " - " & Format(Fd.WorkingPrice, "c") & vbCrLf
            End If
        Next

        If ErrorFeeds.Count > 0 Then

            ' Picks the singular or plural wording; for example, two bad feeds give "The following
            ' 2 Feeds have prices less than or equal to 0:".
            If ErrorFeeds.Count = 1 Then
                Msg1 = RM.GetString("The following Feed has a price less than or equal to 0:") & vbCrLf & vbCrLf
            Else
                Msg1 = RM.GetString("The following") & " " & CStr(ErrorFeeds.Count) & " " & RM.GetString("Feeds have prices less than or equal to 0:") & vbCrLf & vbCrLf
            End If
            Caption &= vbCrLf & vbCrLf
            Msg3 = RM.GetString("Please resolve this problem in one of two ways:") & vbCrLf & vbCrLf &
            "1. " & RM.GetString("Sort the Feeds by price and then enter valid prices.") & vbCrLf &
            "2. " & RM.GetString("Remove these Feeds from the analysis.") & vbCrLf
            Msg = Msg1 & Caption & Msg3
            Fmt = RM.GetString("Invalid Feed Price")
            MsgBox(Msg, MsgBoxStyle.OkOnly, Fmt)
        End If

        Return ErrorFeeds

    End Function
    Private Sub clbNutrientsSelector_SelectedIndexChanged(sender As Object, e As EventArgs) Handles clbNutrientsSelector.SelectedIndexChanged

        HandleNutrientSelectorChanged()

    End Sub
    Private Sub HandleNutrientSelectorChanged()
        Dim Idx As Integer
        Dim i As Integer
        Dim NutrientName As String
        Dim Nut As Object

        If IsNothing(clbNutrientsSelector.SelectedItem) Then Exit Sub

        NutrientName = clbNutrientsSelector.SelectedItem.ToString

        ' Item 0 is ALL and item 1 is NONE. Choosing NONE unchecks every item, including itself.
        ' Choosing ALL unchecks both control items and checks the rest, so neither ends up in
        ' SelectedNutrients.
        If UCase(NutrientName) = UCase(RM.GetString("NONE")) Then
            For i = 0 To clbNutrientsSelector.Items.Count - 1
                clbNutrientsSelector.SetItemChecked(i, False)
            Next

        ElseIf UCase(NutrientName) = UCase(RM.GetString("ALL")) Then
            clbNutrientsSelector.SetItemChecked(0, False) ' The ALL button
            clbNutrientsSelector.SetItemChecked(1, False) ' The NONE button
            For i = 2 To clbNutrientsSelector.Items.Count - 1
                clbNutrientsSelector.SetItemChecked(i, True)
            Next
        End If

        ' Get the selected nutrients and compile a list of them
        SelectedNutrients.Clear()
        ' The list is rebuilt from whatever is checked now, so choosing NONE leaves it empty.
        For Each Nut In clbNutrientsSelector.CheckedItems
            SelectedNutrients.Add(Nut.ToString)
        Next

        SetFeedColVisibility(SelectedNutrients)

        ' Any failure while saving the nutrient choice to settings is ignored, and the grid update
        ' still happens.
        Try
            My.Settings.frmFeedPricingSelectedNutrients.Clear()
            For Each ID As String In SelectedNutrients
                My.Settings.frmFeedPricingSelectedNutrients.Add(ID)
            Next
            My.Settings.Save()
        Catch ex As Exception

        End Try

        ' A previous analysis no longer matches the chosen nutrients, so it is discarded before
        ' the redraw.
        FeedPricing = Nothing
        ReDrawForm()

    End Sub

    Private Sub clbFeedsSelector_SelectedIndexChanged(sender As Object, e As EventArgs) Handles clbFeedsSelector.SelectedIndexChanged

        HandleFeedsSelectorChanged()

    End Sub
    Private Sub HandleFeedsSelectorChanged()
        Dim Idx As Integer
        Dim i As Integer
        Dim FeedTypeName As String
        Dim Msg As String
        Dim FT As String
        Dim SignificantNutrients As List(Of String)
        Dim fnd As Boolean

        If IsNothing(clbFeedsSelector.SelectedItem) Then Exit Sub

        FeedTypeName = clbFeedsSelector.SelectedItem.ToString

        ' The handler does nothing while the form is not yet shown, is closing, or is filling the
        ' checklist in code, because in those cases checking items is not a user choice.
        If FormShown = True And FormIsClosing = False And PopulatingCLB = False Then

            Try
                ' Both the translated and the literal ALL and NONE labels are accepted, so the
                ' control items are still recognised whatever text the resource returns.
                If UCase(FeedTypeName) = UCase(RM.GetString("NONE")) Or UCase(FeedTypeName) = "NONE" Then
                    For i = 0 To clbFeedsSelector.Items.Count - 1
                        clbFeedsSelector.SetItemChecked(i, False)
                    Next
                ElseIf UCase(FeedTypeName) = UCase(RM.GetString("ALL")) Or UCase(FeedTypeName) = "ALL" Then
                    clbFeedsSelector.SetItemChecked(0, False) ' The ALL button
                    clbFeedsSelector.SetItemChecked(1, False) ' The NONE button
                    For i = 2 To clbFeedsSelector.Items.Count - 1
                        clbFeedsSelector.SetItemChecked(i, True)
                    Next
                End If

                ' Get the selected feed Types and compile an array of them
                Try
                    SelectedFeedTypes.Clear()
                    My.Settings.frmFeedPricingSelectedFeedTypes.Clear()
                    For Each ID As String In clbFeedsSelector.CheckedItems
                        SelectedFeedTypes.Add(ID)
                        My.Settings.frmFeedPricingSelectedFeedTypes.Add(ID)
                    Next
                    My.Settings.Save()
                Catch ex As Exception

                End Try

                ' Instantiate a new list of Feeds in tbe new Feeds view based on the Feed Types selected in the Feed Types listbox
                FeedsListChanging = True

                PreviousFeeds.Clear()
                PreviousFeeds.AddRange(CurrentFeeds) ' Save what the list used to be

                CurrentFeeds.Clear()
                ' NONE leaves CurrentFeeds empty and ALL copies every feed. Any other item keeps
                ' only the feeds whose FeedType is among the checked types.
                Select Case FeedTypeName
                    Case "NONE", RM.GetString("NONE")

                    Case "ALL", RM.GetString("ALL")
                        CurrentFeeds.AddRange(Feeds)

                    Case Else
                        For Each Fd In Feeds
                            Idx = SelectedFeedTypes.IndexOf(Fd.FeedType)
                            If Idx >= 0 Then  ' This Feed is in the selected Feed Type, so save it in the current list of selected Feeds
                                CurrentFeeds.Add(Fd)
                            End If
                        Next
                End Select

                ' Every feed in the new list starts out selected. With no feeds, the bounds 0 To
                ' -1 give a zero-length array.
                ReDim SelectedFeeds(0 To CurrentFeeds.Count - 1)
                For i = 0 To CurrentFeeds.Count - 1
                    SelectedFeeds(i) = True
                Next

                FeedPricing = Nothing
                ReDrawForm()

                FeedsListChanging = False

                ' Set the selected cell to the Feed name cell on the first Feed type selected.
                fpsvFeeds.SetActiveCell(FeedRowsStart, FeedColsStart + 1)
                fpsFeeds.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)

                ' Give the Feeds tab the focus so we can use the keyboard
                fpsFeeds.Focus()

            Catch ex As Exception
                Msg = RM.GetString("An exception occurred while selecting the Feed Types in the Feed Pricing Form.") & vbCrLf & vbCrLf &
                    RM.GetString("The exception was:") & vbCrLf & vbCrLf &
                    ex.ToString
                MsgBox(Msg, MsgBoxStyle.OkOnly, RM.GetString("Error Selecting Feeds"))

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Clears the analysis area of the grid, starting at the first feed row and SelectFeedCol. The
    ''' row count comes from PreviousFeeds while the feed list is being replaced, and from
    ''' CurrentFeeds otherwise.
    ''' </summary>
    Private Sub EraseFeedAnalysis()
        Dim RowCount As Integer
        Dim ColCount As Integer

        If FeedsListChanging Then
            RowCount = PreviousFeeds.Count + 0
        Else
            RowCount = CurrentFeeds.Count + 0
        End If

        ' The row count is capped at the sheet's row count; for example, 12 old feeds on a 10-row
        ' sheet clear 10 rows.
        If RowCount > fpsvFeeds.RowCount Then RowCount = fpsvFeeds.RowCount
        ColCount = MaxColCount - FeedAnalysisStartColNum

        ' Passing False for the last argument clears more than the cell values alone.
        fpsvFeeds.ClearRange(FeedRowsStart, SelectFeedCol, RowCount, ColCount, False)

    End Sub

End Class
