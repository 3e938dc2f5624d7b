#Region "Option Statements"

Option Explicit On
Option Infer On
Option Strict On

#End Region

Imports System.Math
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports Newtonsoft.Json

Partial Public Class frmFeedPricing
	Inherits System.Windows.Forms.Form

	Public Sub FeedDataChanged(ByVal ChangedRow As Integer, ByVal ChangedCol As Integer)
		Dim tmpNewValue As Object
		Dim tmpNewValueConverted As Object
		Dim ChangeConfirmed As Object
		Dim ColTag As String

		Dim TmpResult As Integer
		Dim ChangedFeedID As String = CStr(fpsvFeeds.Rows(ChangedRow).Tag)
		ColTag = CStr(fpsvFeeds.Columns(ChangedCol).Tag)

		' An empty column Tag marks a column with no Feed property behind it. Nothing is set on
		' the Feed or saved to the db.
		If String.IsNullOrEmpty(ColTag) Then		'Non-editable cell
			TmpResult = CInt(MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & ControlChars.CrLf & ControlChars.CrLf & RM.GetString("Any changes will be discarded."), RM.GetString("Cell Not Editable"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions)))
		Else
			'Find the index for the Feed you are currently viewing and put it in CurrentFeed
			If IsNothing(GetFeed(CurrentFeeds, ChangedFeedID)) = False Then
				CurrentFeed = GetFeed(CurrentFeeds, ChangedFeedID)
				Dim CurrentFeedIndex As Integer = GetFeedsIndex(CurrentFeeds, ChangedFeedID)
				' Captured before the edit is applied, so the check further down can tell whether
				' this edit changed the 1/TDN value and the values derived from it.
				Dim OldL1_per_TDN_1X As Single = CurrentFeed.L1_per_TDN_1X
				With CurrentFeed
					Dim CurrentFeedName As String = .Name
					Dim CurrentFeedID As Long = .FeedID


					tmpNewValue = fpsvFeeds.Cells(ChangedRow, ChangedCol).Value
					'Convert the incoming cell value to the value that will be saved
					tmpNewValueConverted = ConvertValue(ColTag, 2, tmpNewValue)
					If ColTag = "Inputted_NEm" Or ColTag = "Inputted_NEg" Then tmpNewValueConverted = RetrieveEnergy(CSng(tmpNewValueConverted))

					If ColTag = "FeedName" Then
						' The "FeedName" column maps to the Name property, so it cannot use the
						' Tag as the property name.
						ChangeConfirmed = CallByName(CurrentFeed, "Name", CallType.Set, tmpNewValueConverted)
						ChangeConfirmed = CallByName(CurrentFeeds.Item(CurrentFeedIndex), "Name", CallType.Set, tmpNewValueConverted)

					Else
						' Every editable column Tag except "FeedName" must be the exact name of a
						' settable clsFeed property, or CallByName throws.
						ChangeConfirmed = CallByName(CurrentFeed, ColTag, CallType.Set, tmpNewValueConverted)
						ChangeConfirmed = CallByName(CurrentFeeds.Item(CurrentFeedIndex), ColTag, CallType.Set, tmpNewValueConverted)
					End If

					'All Feeds changes get this
					CurrentFeed.LastUpdateDate = Now
					CurrentFeeds.Item(CurrentFeedIndex).LastUpdateDate = Now
					fpsvFeeds.Cells(ChangedRow, LastUpdateColNum).Value = CurrentFeed.LastUpdateDate

					CurrentFeed.LastEditedBy = My.Settings.UserID
					CurrentFeeds.Item(CurrentFeedIndex).LastEditedBy = My.Settings.UserID
					fpsvFeeds.Cells(ChangedRow, LastEditedByColNum).Value = My.Settings.UserID

					Dim UpdateTDNBasedValues As Boolean
					' The four columns starting at L1_per_TDN_1XColNum must stay adjacent and in
					' this order: 1/TDN, MEng, NEm, NEg. Otherwise these writes land in the wrong
					' columns.
					If CurrentFeed.L1_per_TDN_1X <> OldL1_per_TDN_1X Then
						'Update Nutrient values that are based upon the TDN value of the Feed
						With fpsvFeeds
							.Cells(ChangedRow, L1_per_TDN_1XColNum).Value = CurrentFeed.L1_per_TDN_1X
							.Cells(ChangedRow, L1_per_TDN_1XColNum + 1).Value = CurrentFeed.L1_MEng_1X_Conc
							.Cells(ChangedRow, L1_per_TDN_1XColNum + 2).Value = CurrentFeed.L1_NEm_1X_Conc
							.Cells(ChangedRow, L1_per_TDN_1XColNum + 3).Value = CurrentFeed.L1_NEg_1X_Conc
						End With
						' This flag tells DBEditFeed whether to also save the TDN-based values
						' that were just refreshed in the grid.
						UpdateTDNBasedValues = True
					Else
						UpdateTDNBasedValues = False
					End If

					'Update the value in the db
					DBEditFeed(CurrentFeed, ColTag, tmpNewValueConverted, My.Settings.UserID, UpdateTDNBasedValues)

					Select Case ColTag
						' A rename reloads and redraws so the rows re-sort by name and the same
						' Feed stays selected. It also passes the new name to the recipe feed
						' links.
						Case Is = "FeedName"
							DBUpdateProFeedIDInRecipeFeeds(CurrentFeed)
							LoadFeeds()
							ReDrawForm() 'order by Feed Name and reselect current Feed
						Case Is = "Source", "SourceID", "Mill_ID"
							DBUpdateProFeedIDInRecipeFeeds(CurrentFeed)
						' The price has its own update date, saved in a second db write that never
						' re-saves the TDN values.
						Case Is = "WorkingPrice"
							'If the price was changed, update the Feed's Price_LastUpdateDate
							Dim PriceLastUpdateDate As Date = Now
							CurrentFeed.Price_LastUpdateDate = PriceLastUpdateDate
							CurrentFeeds.Item(CurrentFeedIndex).Price_LastUpdateDate = PriceLastUpdateDate
							DBEditFeed(CurrentFeed, "Price_LastUpdateDate", PriceLastUpdateDate, My.Settings.UserID, False)
							fpsvFeeds.Cells(ChangedRow, PriceLastUpdateColNum).Value = PriceLastUpdateDate
					End Select

					'If a value changes that affects the Production, Recipe, or Mixing spreads OR the Feed Analysis statistics, call the SetRelatedFormsRefreshStatus sub
					If (ColTag = "FeedName") Or (ColTag = "DM") Or (ColTag = "Inputted_NEm") Or (ColTag = "Inputted_NEg") Or (ColTag = "Inputted_TDN") Or (ColTag = "WorkingPrice") Then
						SetRelatedFormsRefreshStatus()
					End If

					PopulateFeedTextBoxes()
				End With
			End If
		End If
	End Sub

	Public Sub DrawForm()
		fpsFeeds.SuspendLayout()

		SetupFpSpread()

		ReDrawForm()

		fpsFeeds.ResumeLayout()
	End Sub

	Public Sub ReDrawForm()
		fpsFeeds.SuspendLayout()

		' The column count is restored to its largest value before the rows are erased and
		' rebuilt, so every column index the setup uses exists.
		fpsvFeeds.ColumnCount = MaxColCount

		EraseFeedRows()

		SetupFpSpread()

		PopulateFeedRows(FeedRowsStart, SelectFeedCol, CurrentFeeds)

		'AutoSize all Columns To Fit Their Data
		AutoSizeAllColumnsInFPSheet(fpsFeeds, 0, -1, -1)

		AutoSizeColumnHeaderRows(fpsFeeds, 0, 2, 3)
		PopulateFeedTextBoxes()

		PopulateFeedAnalysisStatisticsTextBoxes()
		SetFeedColVisibility(SelectedNutrients)

		' Sorting happens before the active cell is set, because the Feed is found by name after
		' the rows have moved.
		SortTheSheetView(fpsvFeeds, AutoSortColNum, AutoSortAscending)

		' CurrentFeed must be set before every redraw, since its Name picks the active row.
		SetActiveCellByFeedName(fpsFeeds, 0, 0, CurrentFeed.Name, CurrentCol, FeedNameColNum)

		fpsFeeds.Focus()

        SetRelatedFormsRefreshStatus()

        fpsFeeds.ResumeLayout()
    End Sub

	Public Sub SortTheSheetView(ByVal SheetView As SheetView, ByVal SortCol As Integer, ByVal SortAsc As Boolean)
		' Column -1, or column 3 ascending, is the initial order and is left as loaded. In that
		' case SpreadIsAutoSorting is left unchanged.
		If SortCol = -1 Or (SortCol = 3 And SortAsc) Then		'if one of the initial settings
			Exit Sub
		Else
			SheetView.AutoSortColumn(SortCol, SortAsc)
		End If
		SpreadIsAutoSorting = False
	End Sub

	Private Sub TSSBRenameFeed_ButtonClick(sender As Object, e As EventArgs)
		Dim NewName As String = CurrentFeed.Name
		' The loop starts from the current name, which is always found, so the prompt shows at
		' least once. Re-entering an existing name prompts again, and an empty entry or Cancel
		' stops without changes.
		Do While Feeds.FindIndex(Function(f) f.Name = NewName) >= 0		' existing Feed NAME FOUND
			NewName = InputBox(RM.GetString("Please enter a new name for the Feed"), RM.GetString("Enter New Feed Name"), NewName)
			If NewName = "" Then								'user hit cancel
				Exit Sub
			End If
		Loop		'Repeat loop until a vacant (not already used) Feed Name is entered

		' The db is written before the in-memory name changes, so a failing db call leaves the
		' object on its old name.
		DBEditFeed(CurrentFeed, "FeedName", NewName, My.Settings.UserID, False)
		CurrentFeed.Name = NewName
		DBUpdateProFeedIDInRecipeFeeds(CurrentFeed)

		My.Settings.CurrentFeedName = CurrentFeed.Name
		My.Settings.Save()

		LoadFeeds()

		'make the Feed Name Label the Active cell
		If CurrentColTag <> "FeedName" Or CurrentCol <> FeedNameColNum Then
			PreviousCol = CurrentCol
			PreviousColTag = CurrentColTag
			CurrentCol = FeedNameColNum
			CurrentColTag = "FeedName"
		End If

		'This also enables the "new" Feed Name to show up in all the Feed places it is used
		ReDrawForm()
	End Sub

	Private Sub TSSBRenameFeed_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)
		Dim FeedNameToRename As String = e.ClickedItem.Text
		Try
			Dim FeedIndexGlobFeeds As Integer = Feeds.FindIndex(Function(f) f.Name = FeedNameToRename)
			If FeedIndexGlobFeeds = -1 Then 'Feed Name was not found, exit sub
				MessageBox.Show(RM.GetString("The Feed you selected for Renaming was not found.") & ControlChars.CrLf & ControlChars.CrLf & RM.GetString("Please try again."), RM.GetString("Feed Not Found"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))		'As a last ditch effort, warn user of problem
				Exit Sub
			End If
			Dim FeedSelectedToRename As clsFeed = Feeds.Item(FeedIndexGlobFeeds)

			Dim OriginalName As String = FeedSelectedToRename.Name
			Dim NewName As String = FeedSelectedToRename.Name
			Do While Feeds.FindIndex(Function(f) f.Name = NewName) >= 0		' existing Feed NAME FOUND
				NewName = InputBox(RM.GetString("Please enter a new name for the Feed"), RM.GetString("Enter New Feed Name"), NewName)
				If NewName = "" Then								'user hit cancel
					Exit Sub
				End If
			Loop		'Repeat loop until a vacant (not already used) Feed Name is entered

			'Change the name in the db
			DBEditFeed(FeedSelectedToRename, "FeedName", NewName, My.Settings.UserID, False)
			' This looks up the entry by the old name and must run before the rename below, so the
			' entry is still found under that name. A miss returns -1, and Item(-1) then throws
			' into the Catch.
			Dim FeedIndexFeeds As Integer = CurrentFeeds.FindIndex(Function(f) f.Name = FeedNameToRename)
			FeedSelectedToRename.Name = NewName
			FeedSelectedToRename.LastUpdateDate = Now
			CurrentFeeds.Item(FeedIndexFeeds).LastUpdateDate = Now
			' This assumes grid rows follow CurrentFeeds order from FeedRowsStart. For example,
			' FeedRowsStart 2 and list index 5 give row 7.
			CurrentRow = FeedRowsStart + FeedIndexFeeds
			My.Settings.CurrentFeedID = CurrentFeeds.Item(FeedIndexFeeds).FeedID
			My.Settings.CurrentFeedName = CurrentFeeds.Item(FeedIndexFeeds).Name
			My.Settings.Save()
			DBUpdateProFeedIDInRecipeFeeds(FeedSelectedToRename)

			LoadFeeds()

			'make the Feed Name Label the Active cell
			If CurrentColTag <> "FeedName" Or CurrentCol <> FeedNameColNum Then
				PreviousCol = CurrentCol
				PreviousColTag = CurrentColTag
				CurrentCol = FeedNameColNum
				CurrentColTag = "FeedName"
			End If

			'This also enables the "new" Feed Name to show up in all the Feed places it is used
			ReDrawForm()

		Catch ex As Exception
			MessageBox.Show(RM.GetString("An error occurred while attempting to Rename a Feed.") & ControlChars.CrLf & ControlChars.CrLf & RM.GetString("Please try again."), RM.GetString("Error Renaming Feed"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))		'As a last ditch effort, warn user of problem
		End Try
    End Sub

	Private Sub HandleDeleteFeed(ByVal FeedToDelete As clsFeed, ByVal CutOrDelete As String)
		Dim ConfirmDelete As Boolean = False
		Try
			ConfirmDelete = ConfirmDeleteFeed(FeedToDelete, CutOrDelete)			'call the confirm yes/no sub
			If ConfirmDelete = False Then
				Exit Sub
			End If
			If CutOrDelete = "Cut" Then
				' Cut keeps the removed Feed object in CopiedFeed even though its db row is
				' deleted below.
				CopiedFeed = FeedToDelete		'copy the Feed to be deleted to the Feed "clipboard"
			End If
			With FeedToDelete
				Dim Name As String = .Name

				' Recipe links are removed before the Feed row itself.
				DBDeleteFeedFromRecipeFeeds(.FeedID)
				DBDeleteFeed(.FeedID)

				' Deleting any Feed other than the previous one returns the selection to the
				' previous Feed.
				If PreviousFeed.FeedID <> FeedToDelete.FeedID Then		'the Feed being handled is not the previously selected Feed
					CurrentFeed = PreviousFeed
					My.Settings.CurrentFeedID = PreviousFeed.FeedID
					My.Settings.CurrentFeedName =  PreviousFeed.Name
					My.Settings.Save()
					CurrentFeeds.Remove(FeedToDelete)
                Else
					CurrentFeeds.Remove(FeedToDelete)

					' The list is never left empty. Deleting the last Feed creates and saves a
					' timestamped "Empty Feed" with the current source values.
					If CurrentFeeds.Count > 0 Then			'it is not the last Feed
						CurrentFeed = CurrentFeeds.First
						PreviousFeed = CurrentFeed
						My.Settings.CurrentFeedID = CurrentFeed.FeedID
						My.Settings.CurrentFeedName = CurrentFeed.Name
						My.Settings.Save()
                    Else
						CurrentFeed = New clsFeed("Empty Feed" & Now.ToString)
						CurrentFeed.Source = GetProSource()
						CurrentFeed.SourceID = GetProSourceID()
						CurrentFeed.Mill_ID = GetProMill_ID()
						DBAddFeed(CurrentFeed)
						PreviousFeed = CurrentFeed
						My.Settings.CurrentFeedID = CurrentFeed.FeedID
						My.Settings.CurrentFeedName = CurrentFeed.Name
						My.Settings.Save()

						CurrentFeeds.Add(CurrentFeed)
					End If
				End If

				' This is set before the redraw so the list-change handling skips the rows being
				' rebuilt.
				FeedsListChanging = True
				ReDrawForm()

				fpsFeeds.Focus()
			End With
		Catch ex As Exception
			MessageBox.Show(RM.GetString("An error occurred while attempting to Cut or Delete a Feed.") & ControlChars.CrLf & ControlChars.CrLf & RM.GetString("Please try again."), RM.GetString("Error Deleting Feed"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))		'As a last ditch effort, warn user of problem
		End Try
	End Sub

	Private Function ConfirmDeleteFeed(ByVal FeedToDelete As clsFeed, ByVal CutOrDelete As String) As Boolean
		Dim Message As String
		Dim MessageTitle As String
		If CutOrDelete = "Cut" Then
			Message = RM.GetString("Are you sure that you want to Cut it?")
			MessageTitle = RM.GetString("Confirm Cut Feed")
		Else
			Message = RM.GetString("Are you sure that you want to Delete it?")
			MessageTitle = RM.GetString("Confirm Delete Feed")
		End If

		'Before prompting that the Feed should be deleted, test to see if it is in any Recipes (If it is, it needs to be removed from those 
		'Recipes before deleting it and before prompting to delete it.
		'Get a list of Recipes that it is in so that the user can be warned that it is in Recipes and give them a list of those Recipe Names
		Dim RecipesFeedIsIn As List(Of String) = DBGetRecipesContainingFeed("RecipeName", FeedToDelete.FeedID)
		Dim RecipesFeedIsInListString As String
		Dim tmpResult As Integer
		' Any recipe use blocks both Cut and Delete.
		If RecipesFeedIsIn.Count > 0 Then
			RecipesFeedIsInListString = ""
			Dim MaxRecipesListed As Integer = 0
			For Each RecipeName As String In RecipesFeedIsIn
				MaxRecipesListed += 1
				RecipesFeedIsInListString = RecipesFeedIsInListString & vbTab & RecipeName & vbCrLf
				' At most 15 names are listed. For example, 20 recipes show 15 names and "Plus 5
				' more Recipes"; exactly 15 show all 15 names with no extra line.
				If MaxRecipesListed > 14 Then
					Dim RecipesLeftOver As Integer = RecipesFeedIsIn.Count - MaxRecipesListed
					If RecipesLeftOver > 0 Then
						Dim PluralOrSingular As String = ""
						If RecipesLeftOver > 1 Then
							PluralOrSingular = RM.GetString("more Recipes")
						Else
							PluralOrSingular = RM.GetString("more Recipe")
						End If
						RecipesFeedIsInListString = RecipesFeedIsInListString & vbCrLf & vbTab & "... " & RM.GetString("Plus") & " " & CStr(RecipesLeftOver) & " " & PluralOrSingular & " ..." & vbCrLf
						Exit For
					End If
				End If
			Next
			MessageTitle = "Cannot Delete Feed"
			tmpResult = CInt(MessageBox.Show(RM.GetString("The Feed") & " '" & FeedToDelete.Name & "' " & RM.GetString("is used in the Recipes listed below:") & ControlChars.CrLf & ControlChars.CrLf & RecipesFeedIsInListString & ControlChars.CrLf & RM.GetString("You cannot delete it until it is removed from those Recipes."), MessageTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions)))
			Return False
		End If

		' Cut skips the Yes/No prompt. Only the recipe check applies to it.
		If CutOrDelete = "Cut" Then
			Return True
		End If

		' No is the default button, so pressing Enter keeps the Feed.
		tmpResult = CInt(MessageBox.Show(RM.GetString("Are you sure you want to Delete the Feed") & " '" & FeedToDelete.Name & "'? ", MessageTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2, CType(0, MessageBoxOptions)))
		If tmpResult = DialogResult.No Then
			Return False
		End If

		Return True
	End Function

	Private Sub HandleCreateFeed()
		Dim NewFeedName As String = ""
		NewFeedName = InputBox(RM.GetString("Please enter a name for the new Feed"), RM.GetString("Enter New Feed Name"), RM.GetString("New Feed Name"))
		' An empty name counts as Cancel, so a Feed cannot be created with a blank name.
		If NewFeedName = "" Then		'user hit cancel or pressed enter with no text entered
			fpsFeeds.Focus()		'set the SpreadSheet as the focused control again
			Exit Sub
		End If
		Do While Feeds.FindIndex(Function(f) f.Name = NewFeedName) >= 0		' existing Feed name FOUND
			NewFeedName = InputBox(RM.GetString("The Feed name you entered already exists.") & vbCrLf & vbCrLf & RM.GetString("Please enter a new name for the Feed"), RM.GetString("Enter New Feed Name"), NewFeedName)
			If NewFeedName = "" Then		'user hit cancel
				fpsFeeds.Focus()		'set the SpreadSheet as the focused control again
				Exit Sub
			End If
		Loop		'Repeat loop until a vacant (not already used) Feed Name is entered

		Dim NewFeed As New clsFeed(NewFeedName)
		NewFeed.Source = GetProSource
		NewFeed.SourceID = GetProSourceID
		NewFeed.Mill_ID = GetProMill_ID
		DBAddFeed(NewFeed)		'Save to db
		CurrentFeeds.Add(NewFeed)		'add the new Feed to CurrentFeeds

		' The old selection becomes PreviousFeed before the new Feed, which is the last one added,
		' becomes current.
		PreviousFeed = CurrentFeed
		CurrentFeed = CurrentFeeds.Last
		My.Settings.CurrentFeedID = CurrentFeed.FeedID
		My.Settings.CurrentFeedName = CurrentFeed.Name
		My.Settings.Save()

		LoadFeeds()

		If CurrentCol <> FeedNameColNum Or CurrentColTag <> "FeedName" Then
			PreviousCol = CurrentCol
			PreviousColTag = CurrentColTag
			CurrentCol = FeedNameColNum
			CurrentColTag = "FeedName"
		End If

		'Reload the Spread and set the active cell to the same Feed
		ReDrawForm()

		fpsFeeds.Focus()
	End Sub

	Private Sub frmFeedPricing_Resize(sender As Object, e As EventArgs) Handles Me.Resize
		' Resizes before the form is shown are ignored, so the restored settings are not
		' overwritten while the form is being set up.
		If FormShown Then
			Me.SuspendLayout()

			'normalize the form if maximized
			If Me.WindowState = FormWindowState.Maximized Then
				Me.WindowState = FormWindowState.Normal
				Me.Location = New Point(0,0)
				Me.Size = AppearanceFunctions.MaxSize()
			End If

			My.Settings.frmFeedPricingSize =  Me.Size
			My.Settings.frmFeedPricingLocation = Me.Location
			My.Settings.frmFeedPricingState =  Me.WindowState
			My.Settings.Save()
			Me.ResumeLayout(True)
		End If
	End Sub

	Private Sub SetupFormSizeLocState()
		SetupFormSize()
		SetupFormLocation()
		SetupFormState()
	End Sub

	Private Sub SetupFormSize()
		'setup the size

		If My.Settings.frmFeedPricingSize.Height < 200 Or My.Settings.frmFeedPricingSize.Width < 200 Then
			Me.Height = FormDefaultHeight
			Me.Width = FormDefaultWidth
			My.Settings.frmFeedPricingSize = Me.Size
			My.Settings.Save()
		Else
			Me.Height = My.Settings.frmFeedPricingSize.Height
			Me.Width = My.Settings.frmFeedPricingSize.Width
		End If
	End Sub

	Private Sub SetupFormLocation()
		'setup the location
		Dim SaveSettings As Boolean = False

		Me.Location = My.Settings.frmFeedPricingLocation
		' Negative coordinates are moved to 0 and saved. Other off-screen positions are kept as
		' stored.
		If Me.Left < 0 Then
			Me.Left = 0
			SaveSettings = True
		End If
		If Me.Top < 0 Then
			Me.Top = 0
			SaveSettings = True
		End If

		If SaveSettings = True Then
			My.Settings.frmFeedPricingLocation = Me.Location
			My.Settings.Save()
		End If
	End Sub

	Private Sub SetupFormState()
		'maximized or normal (minimized should not have been saved)
		If My.Settings.frmFeedPricingState = FormWindowState.Minimized Then
			Me.WindowState = FormWindowState.Normal
		ElseIf My.Settings.frmFeedPricingState = FormWindowState.Maximized Then
			Me.Left = 0
			Me.Top = 0
			Me.Height = FormDefaultHeight
			Me.Width = FormDefaultWidth

			My.Settings.frmFeedPricingSize = Me.Size

			Me.WindowState = FormWindowState.Normal
		End If

	End Sub

	Private Sub SaveFormSizeLocState()
		SaveFormSize()
		SaveFormLocation()
		SaveFormState()
	End Sub

	Private Sub SaveFormSize()
		' A zero height or width is replaced with the defaults before it is saved.
		If Me.Size.Height = 0 Or Me.Size.Width = 0 Then
			Me.SuspendLayout()
			Me.Height = FormDefaultHeight
			Me.Width = FormDefaultWidth
			My.Settings.frmFeedPricingSize = Me.Size
		Else
			My.Settings.frmFeedPricingSize = Me.Size
		End If
		My.Settings.Save()
	End Sub

	Private Sub SaveFormLocation()
		My.Settings.frmFeedPricingLocation = Me.Location
		My.Settings.Save()
	End Sub

	Private Sub SaveFormState()
		' Minimized is stored as Normal so the form never reopens minimized.
		If Me.WindowState = FormWindowState.Minimized Then
			My.Settings.frmFeedPricingState = FormWindowState.Normal
		Else
			My.Settings.frmFeedPricingState = Me.WindowState
		End If
		My.Settings.Save()
	End Sub

	Private Sub frmFeedPricing_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		SaveFormSizeLocState()
	End Sub

	Private Sub txtNotes_Leave(sender As Object, e As EventArgs) Handles txtNotes.Leave
		If txtNotes.Modified = True Then
			Dim ColumnName As String = "Notes"

			Dim CurrentFeedIndex As Integer = GetFeedsIndex(CurrentFeeds, CurrentFeed.ID)
			CurrentFeed.Notes = txtNotes.Text
			CurrentFeeds.Item(CurrentFeedIndex).Notes = txtNotes.Text
			' The text goes to DBEditFeed as typed; DBEditFeed doubles the quotes itself.
			Dim DBTextBoxValue As Object = txtNotes.Text

			'Make changes in the db
			DBEditFeed(CurrentFeed, ColumnName, DBTextBoxValue, My.Settings.UserID, False)
			'All changes to the Feed get this
			Dim DateLastUpdated As Date = Now
			CurrentFeed.LastUpdateDate = DateLastUpdated
			CurrentFeeds.Item(CurrentFeedIndex).LastUpdateDate = DateLastUpdated

			fpsvFeeds.Cells(CurrentRow, LastUpdateColNum).Value = DateLastUpdated
			' Clearing Modified means a later Leave with no new typing writes nothing.
			txtNotes.Modified = False

            txtDateLastEdited.Text = CStr(CurrentFeed.LastUpdateDate)
        End If
	End Sub
End Class
