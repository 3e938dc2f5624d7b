' Shows and edits one recipe at a time in a FarPoint spread grid, alongside text boxes for its
' formulator, dates and notes. The grid holds one row per feed (delete and edit buttons, then
' feed, %DM and %AF), followed by an add-feeds button row and a totals row. The shared Recipes
' list holds every recipe; CurrentRecipe is the one on screen, and PreviousRecipe is the one shown
' before it, which becomes the fallback when the current recipe is deleted or cut. Toolbar actions
' create, rename, copy, cut, paste and delete recipes: each writes to the database first, then
' updates Recipes, the saved settings and the recipe combo, and finally calls ReDrawForm, which
' erases, re-prepares and refills the grid. Guard flags stop combo and focus events from acting
' while the code itself changes selections, and SetRelatedFormsRefreshStatus tells other open
' forms to reload after each change.
#Region "Option Statements"
Option Explicit On
#End Region

#Region "Imports"
Imports FarPoint.Win
Imports FarPoint.Win.Spread
#End Region

Public Class frmRecipes
#Region "Class Level Variables"
    ''' <summary>
    ''' Set only in the Shown handler. Resize and both combo handlers do nothing until it is True,
    ''' so the size changes and combo fills made during loading neither save settings nor redraw.
    ''' </summary>
    Private FormShown As Boolean = False
    ''' <summary>
    ''' Set at the start of FormClosing so that Leave and the combo handlers skip their
    ''' incomplete-recipe checks while the form closes. It goes back to False if the close is
    ''' cancelled.
    ''' </summary>
    Private FormIsClosing As Boolean = False
    Private CattleGroupBeingRenamed As Boolean = False
    ''' <summary>
    ''' True while a combo is being filled or set in code. Both SelectedIndexChanged handlers return
    ''' at once while it is set, so filling a combo never counts as a user choice.
    ''' </summary>
    Private PopulatingComboBox As Boolean = False
    ''' <summary>
    ''' True only while ComboRecipe is set back to the recipe on screen after a selection was
    ''' refused. Without it, that reset would raise SelectedIndexChanged and be handled as a new
    ''' selection.
    ''' </summary>
    Private ResettingComboRecipe As Boolean = False
    ''' <summary>
    ''' True while the feed editor is open from HandleEditFeed, so that the form's Leave event skips
    ''' the incomplete-recipe check as focus moves to the editor.
    ''' </summary>
    Private EditingAFeed As Boolean = False
    Private RecipesCount As Integer
    ''' <summary>
    ''' When True, EraseRecipeRows sizes the block it clears from PreviousRecipe's feed count,
    ''' because the grid still shows the rows of the recipe being replaced.
    ''' </summary>
    Private RecipeChanging As Boolean = False
#End Region

#Region "Module Level Variables"
    ''' <summary>
    ''' The recipe last picked by Copy or Cut. Paste builds its new recipe from this value, so paste
    ''' stays disabled until one of them sets it.
    ''' </summary>
    Dim CopiedRecipe As clsRecipe
    ''' <summary>
    ''' Starts as a placeholder named "Current Recipe". LoadRecipes replaces it with a loaded
    ''' recipe, or adds it to Recipes when none exist, so some recipe is always on screen.
    ''' </summary>
    Dim CurrentRecipe As New clsRecipe("Current Recipe", "")
    ''' <summary>
    ''' The recipe shown before CurrentRecipe. Delete and cut switch back to it when it differs from
    ''' the removed recipe. After a load it is the same as CurrentRecipe.
    ''' </summary>
    Dim PreviousRecipe As clsRecipe
    ''' <summary>
    ''' First grid row used for feeds. Rows run: one per feed from here, then the add-feed row, then
    ''' the totals row.
    ''' </summary>
    Dim RecipeRowsStart As Integer = 0
    Dim DeleteFeedCol As Integer = 0
    Dim EditFeedCol As Integer = 1
    ''' <summary>
    ''' Column of the feed itself. The column one to the right is %DM and the one two to the right
    ''' is %AF, so with value 2 the data columns are 2, 3 and 4.
    ''' </summary>
    Dim RecipesColsStart As Integer = 2
    Dim RecipesColsEnd As Integer = 4
    Dim RowHeaderCol0Width As Integer = 175
    Dim RowHeaderCol1Width As Integer = 70
    ''' <summary>
    ''' Default size, used when the saved size is below 200 in either dimension, when the form has
    ''' zero size at save time, or when the saved state was Maximized.
    ''' </summary>
    Dim FormDefaultHeight As Integer = 475
    Dim FormDefaultWidth As Integer = 1150
    ''' <summary>
    ''' Five columns: the delete and edit button columns plus the feed, %DM and %AF columns.
    ''' </summary>
    Dim MaxColCount As Integer = 5
    ''' <summary>
    ''' Only an initial value. SetupFpSpread recomputes it from the current recipe's feed count each
    ''' time it runs.
    ''' </summary>
    Dim MaxRowCount As Integer = 16

    ''' <summary>
    ''' One button cell type for each kind of button, shared by every row that shows it.
    ''' SetupButtonCellTypes sets their captions.
    ''' </summary>
    Dim btnAddFeedCT = New FarPoint.Win.Spread.CellType.ButtonCellType
    Dim btnDeleteFeedCT = New FarPoint.Win.Spread.CellType.ButtonCellType
    Dim btnEditFeedCT = New FarPoint.Win.Spread.CellType.ButtonCellType

    ''' <summary>
    ''' Filled in LoadForm with columns 0 and 1, the button columns, so that ExtendAllColumns
    ''' stretches only the feed and percentage columns.
    ''' </summary>
    Dim ColumnsToExclude As New List(Of Integer)

#End Region

#Region "Code to Support RefreshWht Property"
    ''' <summary>
    ''' Other forms raise this to ask for a refresh. frmRecipes_Enter acts on it, then sets it back
    ''' to None.
    ''' </summary>
    Public Property RefreshWht As Integer = 0
#End Region

#Region "Screen Form Tasks"
    Private Sub frmRecipes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LoadForm()
    End Sub
    ''' <summary>
    ''' Order matters here. LoadRecipes must run before the combo fill and the grid setup, because
    ''' both read Recipes and CurrentRecipe. SetupFpSpread prepares the sheet before ReDrawForm
    ''' fills it, and row heights are set last so they cover the final RowCount.
    ''' </summary>
    Private Sub LoadForm()
#Region "Save Current Status Bar Strip Color and Display Loading Message"
        ' Keeps the status strip's colour so it can be restored after loading; the strip shows a
        ' loading message on a khaki background meanwhile.
        Dim CurTSSBackColor As Color = FormMain.TSSLabelMain.BackColor
        FormMain.TSSLabelMain.Text = RM.GetString("Loading Recipes Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki
#End Region

        ' Paste reads CopiedRecipe.Name, so the button stays off until Copy or Cut has set
        ' CopiedRecipe.
        TSBPasteRecipe.Enabled = False
        Me.Font = My.Settings.ProgramFont

        ' Cleared first so that running LoadForm again does not add the button columns to the list
        ' twice.
        ColumnsToExclude.Clear()
        ColumnsToExclude.Add(0)
        ColumnsToExclude.Add(1)

        Call SetupFormSizeLocState()
        Call SetupFormText()
        Call SetupToolTips()
        Call LoadRecipes()
        Call InitializeComboBoxValues()
        Call SetupFpSpread()
        Call ReDrawForm()
        ' Applied after ReDrawForm, so the range from row 0 to RowCount - 1 covers every feed row
        ' plus the add and totals rows.
        Call modScreenCalls.SetRowHeights(fpsvRecipes, 0, fpsvRecipes.RowCount - 1, My.Settings.RowHeightMultiplier)
        fpsRecipes.Refresh()
#Region "Restore Status Bar Strip Color and Display Ready Message"
        FormMain.TSSLabelMain.BackColor = CurTSSBackColor
        FormMain.TSSLabelMain.Text = ""
#End Region
    End Sub
    Private Sub SetupFormText()
        Me.Text = RM.GetString("Recipes")
        lblRecipeCombo.Text = RM.GetString("Recipe Selector")
        lblCattleGroupCombo.Text = RM.GetString("Cattle Group Selector")
        lblFormulator.Text = RM.GetString("Formulator")
        lblDateFormulated.Text = RM.GetString("Date Formulated")
        lblDateLastEdited.Text = RM.GetString("Last Updated")
        lblNotes.Text = RM.GetString("Notes")
        lblDefinedBy.Text = RM.GetString("Enter By")
        TSBCreateRecipe.Text = RM.GetString("Create Recipe")
        TSSBRenameRecipe.Text = RM.GetString("Rename Recipe")
        TSSBCopyRecipe.Text = RM.GetString("Copy Recipe")
        TSSBCutRecipe.Text = RM.GetString("Cut Recipe")
        TSBPasteRecipe.Text = RM.GetString("Paste Recipe")
        TSSBDeleteRecipe.Text = RM.GetString("Delete Recipe")
    End Sub
    ''' <summary>
    ''' Each label and its input get the same tip text, so hovering over either one shows the same
    ''' help.
    ''' </summary>
    Private Sub SetupToolTips()
        ToolTip1.SetToolTip(lblRecipeCombo, RM.GetString("Select a Recipe to display"))
        ToolTip1.SetToolTip(ComboRecipe, RM.GetString("Select a Recipe to display"))
        ToolTip1.SetToolTip(lblCattleGroupCombo, RM.GetString("Select a Cattle Group to filter by"))
        ToolTip1.SetToolTip(comboCattleGroup, RM.GetString("Select a Cattle Group to filter by"))
        ToolTip1.SetToolTip(btnOpenCattleGroup, RM.GetString("Click to show Cattle Group details"))

        ToolTip1.SetToolTip(lblFormulator, RM.GetString("Formulator"))
        ToolTip1.SetToolTip(txtFormulator, RM.GetString("Formulator"))
        ToolTip1.SetToolTip(lblDateFormulated, RM.GetString("Date Formulated"))
        ToolTip1.SetToolTip(txtDateFormulated, RM.GetString("Date Formulated"))
        ToolTip1.SetToolTip(lblDateLastEdited, RM.GetString("Date Last Updated"))
        ToolTip1.SetToolTip(txtDateLastEdited, RM.GetString("Date Last Updated"))
        ToolTip1.SetToolTip(lblNotes, RM.GetString("Feed Notes.  As long as desired."))
        ToolTip1.SetToolTip(txtNotes, RM.GetString("Feed Notes.  As long as desired."))
        ToolTip1.SetToolTip(ComboDefinedBy, RM.GetString("Select a method for entering a Recipe"))
        ToolTip1.SetToolTip(lblDefinedBy, RM.GetString("Select a method for entering a Recipe"))

        TSBCreateRecipe.ToolTipText = RM.GetString("Create Recipe")
        TSSBRenameRecipe.ToolTipText = RM.GetString("Rename Recipe")
        TSSBCopyRecipe.ToolTipText = RM.GetString("Copy Recipe")
        TSSBCutRecipe.ToolTipText = RM.GetString("Cut Recipe")
        TSBPasteRecipe.ToolTipText = RM.GetString("Paste Recipe")
        TSSBDeleteRecipe.ToolTipText = RM.GetString("Delete Recipe")
    End Sub
    ''' <summary>
    ''' Fills the shared Recipes list sorted by name, then picks the recipe whose ID matches the
    ''' saved CurrentRecipeID. For example, if the saved ID is no longer in the list, FindIndex
    ''' returns -1 and the first recipe by name is shown. With no recipes at all, the placeholder
    ''' CurrentRecipe is added, so Recipes is never left empty; PopulateRecipeCombo's Recipes(0)
    ''' depends on this. Every branch sets PreviousRecipe equal to CurrentRecipe.
    ''' </summary>
    Private Sub LoadRecipes()
        Recipes = FillRecipes(0, "", "GetAllRecipes", modEnums.DBSortOrder.NameAscending)
        If Recipes.Count > 0 Then
            Dim iRtnIndex As Integer = Recipes.FindIndex(Function(x) x.RecipeID = My.Settings.CurrentRecipeID)
            If iRtnIndex >= 0 Then
                CurrentRecipe = Recipes.Item(iRtnIndex)
                PreviousRecipe = CurrentRecipe
            Else
                CurrentRecipe = Recipes.Item(0)
                PreviousRecipe = CurrentRecipe
            End If
        Else
            Recipes.Add(CurrentRecipe)
            PreviousRecipe = CurrentRecipe
        End If
    End Sub
#End Region

#Region "FpSpread Procedures"
    ''' <summary>
    ''' Initially Setup fpsRecipes and its sheets.  Populates fpsRecipes with the feeds of the current Recipe.
    ''' </summary>
    ''' <remarks>
    ''' It calls sub routines to handle the appearance and functions of fpsRecipes.
    ''' </remarks>
    Public Sub SetupFpSpread()
        ' The tag and cell-type helpers write to rows before RowCount is set below. In ReDrawForm,
        ' EraseRecipeRows has already set RowCount to feeds + 2, so those writes land on rows that
        ' exist.
        Call SetupButtonCellTypes()
        Call SetupComboCellTypes()
        Call SetupTags()
        Call SetupCellTypes()
        Call SetupRowHeaderCols()
        Call SetupColumnHeaders()

        With fpsRecipes
            .TextTipPolicy = TextTipPolicy.FixedFocusOnly
            .HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded
            .VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
            .Font = My.Settings.ProgramFont
        End With
        With fpsvRecipes
            ' Protect makes Locked cells read-only. The lock settings below and in
            ' PopulateRecipeRows therefore decide which percentages the user can type into.
            .Protect = True
            .SheetName = RM.GetString("Recipes")
            .LockForeColor = My.Settings.LockedCellForegroundColor
            ' One row per perDM entry, plus the add-feed row and the totals row. For example, 3
            ' feeds give 5 rows, indexes 0 to 4. It counts perDM, which AddFeeds and
            ' HandleDeleteFeed keep the same length as Feeds.
            MaxRowCount = RecipeRowsStart + CurrentRecipe.perDM.Count + 2
            .RowCount = MaxRowCount
            .ColumnCount = MaxColCount
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor
            .Columns(2).HorizontalAlignment = CellHorizontalAlignment.Left
            .Columns(3).HorizontalAlignment = CellHorizontalAlignment.Center
            .Columns(4).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(0, 0, .Rows.Count - 1, .Columns.Count - 1).VerticalAlignment = CellVerticalAlignment.Center
            .ColumnHeaderVisible = True
            .RowHeaderVisible = False
            ' Only the column matching the RecipeDefinedBy setting stays editable. With "perDM"
            ' the %AF column is locked; with "AmtDM" or "AmtAF" both percentage columns are
            ' locked.
            .Columns(RecipesColsStart + 1).Locked = CStr(My.Settings.RecipeDefinedBy) <> CStr("perDM")
            .Columns(RecipesColsStart + 2).Locked = CStr(My.Settings.RecipeDefinedBy) <> CStr("perAF")
            .Rows(0, .RowCount - 1).Resizable = True
            .Columns(0, .ColumnCount - 1).Resizable = True
        End With
    End Sub
    ''' <summary>
    ''' Makes Enter move to the next row whenever focus is anywhere inside the spread.
    ''' </summary>
    Private Sub SetupInputMap()
        Dim im As New InputMap
        im = fpsRecipes.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        im.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
    End Sub
    ''' <summary>
    ''' TwoState is False so each button acts as a plain push button, and every click raises
    ''' ButtonClicked instead of toggling a state.
    ''' </summary>
    Private Sub SetupButtonCellTypes()
        btnDeleteFeedCT.ButtonColor2 = SystemColors.ButtonFace
        btnDeleteFeedCT.Text = RM.GetString("X")
        btnDeleteFeedCT.TwoState = False

        btnEditFeedCT.ButtonColor2 = SystemColors.ButtonFace
        btnEditFeedCT.Text = RM.GetString("Edit")
        btnEditFeedCT.TwoState = False

        btnAddFeedCT.ButtonColor2 = SystemColors.ButtonFace
        btnAddFeedCT.Text = RM.GetString("Add Feeds to Recipe")
        btnAddFeedCT.TwoState = False
    End Sub
    Private Sub SetupComboCellTypes()

    End Sub
    Public Sub SetupRowHeaderCols()
        With fpsvRecipes
            .RowHeader.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' RecipeDataChanged reads these row tags back: an empty tag marks a row that must not be
    ''' edited, and a feed row's tag is passed to the recipe's RecipeFeedID, perDM and perAsFed
    ''' members.
    ''' </summary>
    Private Sub SetupTags()
        Dim CurRow As Integer = RecipeRowsStart

        Call SetupRecipeRowTags(CurRow)
    End Sub
    ''' <summary>
    ''' RowNum is ByRef, so it advances past each row tagged and the caller sees the next free row.
    ''' Example: with 2 feeds starting at 0, rows 0 and 1 get the feed IDs, row 2 gets "AddFeed",
    ''' row 3 gets "perDMTotal", and RowNum comes back as 4.
    ''' </summary>
    Private Sub SetupRecipeRowTags(ByRef RowNum As Integer)
        Dim CurFeed As clsFeed

        With fpsvRecipes
            For Each CurFeed In CurrentRecipe.Feeds
                .Rows(RowNum).Tag = CurFeed.ID
                RowNum += 1
            Next

            .Rows(RowNum).Tag = CStr("AddFeed")
            RowNum += 1
            .Rows(RowNum).Tag = CStr("perDMTotal")
            RowNum += 1
        End With
    End Sub
    Private Sub SetupCellTypes()
        Dim CurRow As Integer = RecipeRowsStart

        Call SetupRecipeRowCellTypes(CurRow)
    End Sub
    ''' <summary>
    ''' Feed rows get the delete and edit buttons, a text feed cell padded 5 on the left, and two
    ''' percentage cells padded 5 on the right. Both percentage columns use RecipePerDMCT. The
    ''' add-feed button goes in the feed column of the next row, and the totals row is locked as a
    ''' whole; PopulateRecipeRows later gives its first three cells their own types.
    ''' </summary>
    Private Sub SetupRecipeRowCellTypes(ByRef RowNum As Integer)
        Dim CurFeed As Integer
        Dim TrailingSpaces As New CellPadding
        Dim LeadingSpaces As New CellPadding

        TrailingSpaces.Right = 5
        LeadingSpaces.Left = 5

        With fpsvRecipes
            For CurFeed = 0 To CurrentRecipe.Feeds.Count - 1
                .Cells(RowNum, DeleteFeedCol).CellType = btnDeleteFeedCT
                .Cells(RowNum, EditFeedCol).CellType = btnEditFeedCT
                .Cells(RowNum, RecipesColsStart).CellType = GeneralTextCT
                .Cells(RowNum, RecipesColsStart).CellPadding = LeadingSpaces
                .Cells(RowNum, RecipesColsStart + 1).CellType = RecipePerDMCT
                .Cells(RowNum, RecipesColsStart + 1).CellPadding = TrailingSpaces
                .Cells(RowNum, RecipesColsStart + 2).CellType = RecipePerDMCT
                .Cells(RowNum, RecipesColsStart + 2).CellPadding = TrailingSpaces

                RowNum += 1
            Next
#Region "Add Feed Row"
            .Cells(RowNum, RecipesColsStart).CellType = btnAddFeedCT
            .Cells(RowNum, RecipesColsStart).HorizontalAlignment = CellHorizontalAlignment.Center
            RowNum += 1
#End Region

            .Rows(RowNum).CellType = RecipePerDMCT
            .Rows(RowNum).Locked = True
            RowNum += 1
        End With
    End Sub
    Private Sub SetupRowHeaders()

    End Sub
    ''' <summary>
    ''' One header row. The column tags "perDM" and "perAF" are the keys RecipeDataChanged switches
    ''' on, and they match the RecipeDefinedBy setting values. The column not chosen by that setting
    ''' gets the locked foreground colour, in step with the column lock set in SetupFpSpread.
    ''' </summary>
    Private Sub SetupColumnHeaders()
        Dim CurRow As Integer = 0       ' Row of column headers

        With fpsvRecipes.ColumnHeader
            .AutoText = HeaderAutoText.Blank
            .RowCount = 1
            .Rows(0).Font = My.Settings.ProgramFontEmphatic
            Dim HdrRenderer As New CellType.EnhancedColumnHeaderRenderer
            HdrRenderer.WordWrap = False
            .DefaultStyle.Renderer = HdrRenderer

            ' The two button columns get blank captions, since AutoText is Blank and they carry no
            ' data.
            .Cells(CurRow, 0).Value = ""
            .Cells(CurRow, 1).Value = ""

            .Cells(CurRow, RecipesColsStart).Value = RM.GetString("Feed")
            .Columns(RecipesColsStart).Tag = "ProFeedID"
            .Cells(CurRow, RecipesColsStart + 1).Value = RM.GetString("%DM")
            .Columns(RecipesColsStart + 1).Tag = "perDM"
            If CStr(My.Settings.RecipeDefinedBy) = "perDM" Then
                .Columns(RecipesColsStart + 1).ResetForeColor()
            Else
                .Columns(RecipesColsStart + 1).ForeColor = My.Settings.LockedCellForegroundColor
            End If
            .Cells(CurRow, RecipesColsStart + 2).Value = RM.GetString("%AF")
            .Columns(RecipesColsStart + 2).Tag = "perAF"
            If CStr(My.Settings.RecipeDefinedBy) = "perAF" Then
                .Columns(RecipesColsStart + 2).ResetForeColor()
            Else
                .Columns(RecipesColsStart + 2).ForeColor = My.Settings.LockedCellForegroundColor
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes values from the recipe's parallel lists by the same index: Feeds for the feed cell,
    ''' perDM and perAsFed for the percentage cells. Those lists must be the same length. Each
    ''' percentage cell's lock is set again from RecipeDefinedBy, so a change of basis takes effect
    ''' on the next redraw.
    ''' </summary>
    Private Sub PopulateRecipeRows()
        Dim CurRow As Integer = RecipeRowsStart
        Dim FeedNum As Integer
        Dim CurTotal As Single = 0

        With fpsvRecipes
            For FeedNum = 0 To CurrentRecipe.Feeds.Count - 1
                .Cells(CurRow, RecipesColsStart).Value = CurrentRecipe.Feeds(FeedNum).ID
                .Cells(CurRow, RecipesColsStart).Locked = True
                .Cells(CurRow, RecipesColsStart + 1).Value = CurrentRecipe.perDM(FeedNum)
                .Cells(CurRow, RecipesColsStart + 1).Locked = CStr(My.Settings.RecipeDefinedBy) <> CStr("perDM")
                .Cells(CurRow, RecipesColsStart + 2).Value = CurrentRecipe.perAsFed(FeedNum)
                .Cells(CurRow, RecipesColsStart + 2).Locked = CStr(My.Settings.RecipeDefinedBy) <> CStr("perAF")

                CurRow += 1
            Next

            ' The add-feed row keeps its button, and its percentage cells are locked so nothing
            ' can be typed next to the button.
            .Cells(CurRow, RecipesColsStart).CellType = btnAddFeedCT
            .Cells(CurRow, RecipesColsStart + 1).Locked = True
            .Cells(CurRow, RecipesColsStart + 2).Locked = True
            CurRow += 1

            ' Totals row: the feed count under the delete column, the caption "Feeds" under the
            ' edit column, a label in the feed column, then the two totals. Every cell is locked.
            .Cells(CurRow, DeleteFeedCol).CellType = GeneralDecimal0CT
            .Cells(CurRow, DeleteFeedCol).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(CurRow, DeleteFeedCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(CurRow, DeleteFeedCol).Value = CurrentRecipe.Feeds.Count
            .Cells(CurRow, DeleteFeedCol).Locked = True
            .Cells(CurRow, EditFeedCol).CellType = GeneralTextCT
            .Cells(CurRow, EditFeedCol).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(CurRow, EditFeedCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(CurRow, EditFeedCol).Value = RM.GetString("Feeds")
            .Cells(CurRow, EditFeedCol).Locked = True
            .Cells(CurRow, RecipesColsStart).CellType = GeneralTextCT
            .Cells(CurRow, RecipesColsStart).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(CurRow, RecipesColsStart).Font = My.Settings.ProgramFontEmphatic
            .Cells(CurRow, RecipesColsStart).Value = RM.GetString("Total Percentages ->")
            .Cells(CurRow, RecipesColsStart).Locked = True
            .Cells(CurRow, RecipesColsStart + 1).CellType = RecipePerDMCT
            .Cells(CurRow, RecipesColsStart + 1).Font = My.Settings.ProgramFontEmphatic
            .Cells(CurRow, RecipesColsStart + 1).Value = CurrentRecipe.perDMTotal
            .Cells(CurRow, RecipesColsStart + 1).Locked = True
            ' The total is coloured only for the basis chosen in RecipeDefinedBy, after rounding
            ' to two decimals. For example, 99.996 rounds to 100.00 and shows the valid colours,
            ' while 99.99 shows the error colours.
            If CStr(My.Settings.RecipeDefinedBy) = "perDM" Then
                If Math.Round(CurrentRecipe.perDMTotal, 2) = 100.0 Then
                    .Cells(CurRow, RecipesColsStart + 1).BackColor = My.Settings.CellValidBackColor
                    .Cells(CurRow, RecipesColsStart + 1).ForeColor = My.Settings.CellValidForeColor
                Else
                    .Cells(CurRow, RecipesColsStart + 1).BackColor = My.Settings.CellErrorBackColor
                    .Cells(CurRow, RecipesColsStart + 1).ForeColor = My.Settings.CellErrorForeColor
                End If
            End If
            .Cells(CurRow, RecipesColsStart + 2).CellType = RecipePerDMCT
            .Cells(CurRow, RecipesColsStart + 2).Font = My.Settings.ProgramFontEmphatic
            .Cells(CurRow, RecipesColsStart + 2).Value = CurrentRecipe.perAFTotal
            .Cells(CurRow, RecipesColsStart + 2).Locked = True
            ' The %AF total uses fixed light green and light pink colours with black text, not the
            ' valid and error colours from the settings that the %DM total uses.
            If CStr(My.Settings.RecipeDefinedBy) = "perAF" Then
                If Math.Round(CurrentRecipe.perAFTotal, 2) = 100.0 Then
                    .Cells(CurRow, RecipesColsStart + 2).BackColor = Color.LightGreen
                    .Cells(CurRow, RecipesColsStart + 2).ForeColor = Color.Black
                Else
                    .Cells(CurRow, RecipesColsStart + 2).BackColor = Color.LightPink
                    .Cells(CurRow, RecipesColsStart + 2).ForeColor = Color.Black
                End If
            End If
            CurRow += 1
        End With


    End Sub
    ''' <summary>
    ''' Clears the button and data cells from the first feed row over ClearEnd rows, unlocks that
    ''' block, re-applies the column locks, and then sets RowCount for the current recipe. Example:
    ''' switching from a 6-feed recipe to a 2-feed one with RecipeChanging set gives ClearEnd 8,
    ''' limited to the sheet's RowCount, and RowCount then becomes 4.
    ''' </summary>
    Private Sub EraseRecipeRows()
        Dim CurRow As Integer = RecipeRowsStart
        Dim Col1 As Integer
        Dim ClearEnd As Integer
        If RecipeChanging Then
            ClearEnd = PreviousRecipe.Feeds.Count + 2
        Else
            ClearEnd = CurrentRecipe.Feeds.Count + 2
        End If

        ' Keeps the clear inside the sheet when the sheet has fewer rows than feeds + 2.
        If ClearEnd > fpsvRecipes.RowCount Then ClearEnd = fpsvRecipes.RowCount

        With fpsvRecipes
            ' The column count works out to RecipesColsStart + 2 + 1 - DeleteFeedCol = 5 with the
            ' current values, covering columns 0 through 4.
            .ClearRange(RecipeRowsStart, DeleteFeedCol, ClearEnd, RecipesColsStart + 2 + 1 - DeleteFeedCol, False)         ' Clear the x rows setup to this point in time
            ' This Cells overload takes end indexes, so ClearEnd - 1 and RecipesColsStart + 2 mark
            ' the same block the ClearRange call cleared.
            .Cells(RecipeRowsStart, DeleteFeedCol, ClearEnd - 1, RecipesColsStart + 2 - DeleteFeedCol).Locked = False
            .Columns(RecipesColsStart + 1).Locked = CStr(My.Settings.RecipeDefinedBy) <> CStr("perDM")
            .Columns(RecipesColsStart + 2).Locked = CStr(My.Settings.RecipeDefinedBy) <> CStr("perAF")
            .RowCount = RecipeRowsStart + CurrentRecipe.Feeds.Count + 2     ' Set the SheetView RowCount to the correct value
        End With
    End Sub
    ''' <summary>
    ''' The last-edited box is disabled because its value is set only by code, when one of the text
    ''' fields is saved on Leave.
    ''' </summary>
    Private Sub PopulateRecipeTextBoxes()
        txtFormulator.Text = CurrentRecipe.Formulator
        txtDateFormulated.Text = CurrentRecipe.DateFormulated()
        txtDateLastEdited.Text = CurrentRecipe.DateLastEdited()
        txtDateLastEdited.Enabled = False
        txtNotes.Text = CurrentRecipe.Notes
    End Sub
#End Region

#Region "FpSpread Event"
    ''' <summary>
    ''' Routes each click by row. Inside the feed rows, the column decides between delete and edit.
    ''' Outside them, only a click in the feed column acts, and that is where the add-feed button
    ''' sits. Example: with 3 feeds, rows 0 to 2 are feed rows, and a click on row 3 in column 2
    ''' adds feeds.
    ''' </summary>
    Private Sub fpsRecipes_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fpsRecipes.ButtonClicked
        Dim CurRow As Integer = e.Row
        Dim CurCol As Integer = e.Column

        If (CurRow >= RecipeRowsStart And CurRow <= RecipeRowsStart + (CurrentRecipe.Feeds.Count - 1)) Then
            If (CurCol = DeleteFeedCol) Then                            ' Deleting a Feed from the Recipe
                Call HandleDeleteFeed(CurRow)
            ElseIf (CurCol = EditFeedCol) Then
                Call HandleEditFeed(CurRow)
            End If
        Else
            If (CurCol = RecipesColsStart) Then
                Call HandleAddFeed()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The database row is deleted first, using the row's RecipeFeedID. The same index is then
    ''' removed from all five parallel lists so they stay aligned. If any call throws, the exception
    ''' is caught with no message; when the database call is the one that fails, nothing in memory
    ''' changes.
    ''' </summary>
    Private Sub HandleDeleteFeed(ByVal Row As Integer)
        Dim CurFeedNum As Integer = Row - RecipeRowsStart

        Try
            Call DBDeleteRecipeFeed(CurrentRecipe.RecipeFeedID(CurFeedNum))
            CurrentRecipe.Feeds.RemoveAt(CurFeedNum)
            CurrentRecipe.perDM.RemoveAt(CurFeedNum)
            CurrentRecipe.perAsFed.RemoveAt(CurFeedNum)
            CurrentRecipe.RecipeFeedID().RemoveAt(CurFeedNum)
            CurrentRecipe.PrevL1NEmDiscConc().RemoveAt(CurFeedNum)
            Call ReDrawForm()
            fpsRecipes.Focus()
            Call SetRelatedFormsRefreshStatus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Puts the chosen feed in CurFeed before the editor form opens. EditingAFeed is set around the
    ''' open so the Leave handler does not run the incomplete-recipe check meanwhile.
    ''' </summary>
    Private Sub HandleEditFeed(ByVal Row As Integer)
        Dim CurFeedNum As Integer = Row - RecipeRowsStart

        Try
            CurFeed = CurrentRecipe.Feeds(CurFeedNum)
            EditingAFeed = True
            Dim FormOpened As Boolean = OpenFormOfSpecifiedType("frmEditFeed", False, False)
            EditingAFeed = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reloads every feed and puts each one in FarmFds, plus either RecipeFds or RecipeUnFed_Fds
    ''' depending on whether the current recipe already holds its FeedID. The dialog is shown
    ''' modally, and only when at least one feed exists.
    ''' </summary>
    Private Sub HandleAddFeed()
        Dim FeedsToAdd As New frmFeedsAddToRecipe
        Dim CurFeed As clsFeed

        Try
            Feeds = FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds", modEnums.DBSortOrder.NameAscending)
            If Feeds.Count > 0 Then
                For Each CurFeed In Feeds
                    FeedsToAdd.FarmFds.Add(CurFeed)
                    If CurrentRecipe.ContainsFLFeedID(CurFeed.FeedID) Then
                        FeedsToAdd.RecipeFds.Add(CurFeed)
                    Else
                        FeedsToAdd.RecipeUnFed_Fds.Add(CurFeed)
                    End If
                Next
                FeedsToAdd.ShowDialog()
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Each feed is appended with zero %DM and %AF, a RecipeFeedID of -1, and a zero
    ''' PrevL1NEmDiscConc. DBAddRecipeFeed is then called with the new feed's index. The grid is
    ''' redrawn once after the loop. If an exception occurs, a message shows and the feeds already
    ''' handled stay in the recipe.
    ''' </summary>
    Public Sub AddFeeds(FeedsToAdd As List(Of clsFeed))
        Dim NewFeed As clsFeed
        Dim NewFeedRow As Integer

        Try
            For Each NewFeed In FeedsToAdd
                CurrentRecipe.Feeds.Add(NewFeed)
                CurrentRecipe.perDM.Add(0)
                CurrentRecipe.perAsFed.Add(0)
                CurrentRecipe.RecipeFeedID.Add(-1)
                CurrentRecipe.PrevL1NEmDiscConc.Add(0)
                NewFeedRow = CurrentRecipe.Feeds.Count - 1
                DBAddRecipeFeed(CurrentRecipe, NewFeedRow)
            Next

            ReDrawForm()
            fpsRecipes.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub InitializeExpandOrContractRows()


    End Sub
#Region "Redraw Form Functions"
    ''' <summary>
    ''' -1 for FirstCol or LastCol means from the first column or to the last column of the sheet.
    ''' EndCol is raised to at least 2; for example, FirstCol -1 and LastCol 1 size columns 0 to 2.
    ''' Each column gets its preferred width, and an error such as an out-of-range column ends the
    ''' loop without a message.
    ''' </summary>
    Private Sub AutoSizeAllColumnsInFPSheet(ByRef FarPointSpread As FarPoint.Win.Spread.FpSpread, ByVal SheetIndex As Integer, Optional ByVal FirstCol As Integer = -1, Optional ByVal LastCol As Integer = -1)
        Dim CurWidth As Single
        Dim MaxWidth As Single = 0.0
        Dim StartCol As Integer
        Dim EndCol As Integer
        Dim CurCol As Integer
        If FirstCol = -1 Then
            StartCol = 0
        Else
            StartCol = FirstCol
        End If
        If LastCol = -1 Then
            EndCol = FarPointSpread.Sheets(SheetIndex).ColumnCount - 1
        Else
            EndCol = LastCol
        End If
        ' *** Assume at least two columns in case calling sub is incorrect.  ***
        If EndCol < 2 Then EndCol = 2

        Try
            For CurCol = StartCol To EndCol
                CurWidth = FarPointSpread.Sheets(SheetIndex).GetPreferredColumnWidth(CurCol)
                FarPointSpread.Sheets(SheetIndex).Columns(CurCol).Width = CurWidth
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region
#End Region

#Region "Redraw Form Functions"
    ''' <summary>
    ''' PopulateRecipeCombo sets PopulatingComboBox itself. The DefinedBy fill is wrapped here so
    ''' that its selection change does not rewrite the RecipeDefinedBy setting.
    ''' </summary>
    Private Sub InitializeComboBoxValues()
        Call PopulateRecipeCombo(ComboRecipe, My.Settings.CurrentRecipeName)
        PopulatingComboBox = True
        Call PopulateRecipeDefinedByCombo(ComboDefinedBy, My.Settings.RecipeDefinedBy)
        PopulatingComboBox = False
    End Sub
    ''' <summary>
    ''' Setting FormShown here turns on settings saving in Resize and the combo handlers. Columns
    ''' are stretched now because the form has its final size only once it is shown.
    ''' </summary>
    Private Sub frmRecipes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FormShown = True

        Call AppearanceFunctions.ExtendAllColumns(fpsRecipes, 0, ColumnsToExclude, False, True)            ' Automatically extend the widths of all columns but the excluded ones
    End Sub
    ''' <summary>
    ''' Only edits to a feed row's %DM or %AF cell reach RecipeDataChanged; any other edited cell
    ''' shows a message instead. Either way, the active cell then moves one row down the same
    ''' column.
    ''' </summary>
    Private Sub fpsRecipes_Change(sender As Object, e As ChangeEventArgs) Handles fpsRecipes.Change
        Dim CurCol As Integer = e.Column
        Dim CurRow As Integer = e.Row

        If (CurRow >= RecipeRowsStart And CurRow <= RecipeRowsStart + CurrentRecipe.Feeds.Count - 1 And CurCol >= RecipesColsStart + 1 And CurCol <= RecipesColsStart + 2) Then
            Call RecipeDataChanged(CurRow, CurCol)
        Else
            Dim Result = MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.  Any changes will be discarded."), RM.GetString("Cell Not Editable"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
        fpsvRecipes.SetActiveCell(CurRow + 1, CurCol)
    End Sub
    ''' <summary>
    ''' Writes the typed value into the recipe under the column's tag, recomputes the other basis by
    ''' passing 100 to the recipe's ReDefine method, saves, redraws and flags the related forms. A
    ''' %DM edit saves only that one value with DBEditRecipeperDM, while a %AF edit saves the whole
    ''' recipe with DBUpdateRecipe.
    ''' </summary>
    Public Sub RecipeDataChanged(ChangedRow As Integer, ChangedCol As Integer)
        Dim CurTag As String = fpsvRecipes.Rows(ChangedRow).Tag
        Dim CurColumn As String = fpsvRecipes.Columns(ChangedCol).Tag

        ' The add-feed and totals rows carry non-empty tags, so this guard stops only untagged
        ' rows; fpsRecipes_Change already keeps out rows outside the feed range.
        If (String.IsNullOrEmpty(CurTag)) Then
            Dim Result = MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") + vbNewLine + vbNewLine + RM.GetString("Any changes will be discarded."), RM.GetString("Cell Not Editable"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        With CurrentRecipe
            Dim RecipeName As String = .Name
            Dim RecipeID As Long = .RecipeID
            Dim RecipeFeedID As Long = .RecipeFeedID(CurTag)
            Dim dRtnVal As Decimal
            ' The cell value is read as Decimal and then converted to Single in X, which is what
            ' is stored in the recipe and sent to the database.
            Dim NewValue As Decimal = fpsvRecipes.Cells(ChangedRow, ChangedCol).Value
            Dim X As Object = CType(NewValue, Single)

            Select Case CurColumn
                Case CStr("perDM")
                    Dim One As Decimal = 100.0
                    .perDM(CurTag) = X
                    dRtnVal = .ReDefine_perAF_from_perDM(One)
                    Call modDBFunctions.DBEditRecipeperDM(RecipeID, RecipeFeedID, X)
                Case CStr("perAF")
                    Dim One As Decimal = 100.0
                    .perAsFed(CurTag) = X
                    dRtnVal = .ReDefine_perDM_from_perAF(One)
                    Call modDBFunctions.DBUpdateRecipe(CurrentRecipe)
            End Select
        End With

        ' The redraw rebuilds the totals row, so its colour check reflects the new value at once.
        ReDrawForm()
        Call SetRelatedFormsRefreshStatus()
    End Sub
    ''' <summary>
    ''' Runs SetupFpSpread and then ReDrawForm with layout suspended. ReDrawForm also calls
    ''' SetupFpSpread itself, after erasing the rows.
    ''' </summary>
    Public Sub DrawForm()
        fpsRecipes.SuspendLayout()
        Call SetupFpSpread()
        ReDrawForm()
        fpsRecipes.ResumeLayout()
    End Sub
    ''' <summary>
    ''' The order is required. EraseRecipeRows clears using the old recipe's size and sets RowCount
    ''' before SetupFpSpread tags and types the rows. Values are filled only after the cell types
    ''' exist, and columns are stretched once they hold content. Layout is suspended throughout so
    ''' the grid is not laid out after each step.
    ''' </summary>
    Public Sub ReDrawForm()
        fpsRecipes.SuspendLayout()
        fpsvRecipes.ColumnCount = RecipesColsStart + 3    ' Set the SheetView ColumnCount to the correct value
        Call EraseRecipeRows()
        Call SetupFpSpread()
        Call PopulateRecipeRows()
        Call AppearanceFunctions.ExtendAllColumns(fpsRecipes, 0, ColumnsToExclude, False, True)            ' Automatically extend the widths of all columns but the excluded ones
        Call PopulateRecipeTextBoxes()
        fpsRecipes.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Shared by the four split buttons and rebuilt each time a drop-down opens, so it always lists
    ''' the current Recipes. Each item's text is "Name -- DateFormulated"; the item-click handlers
    ''' split it back with ParseNameandDate and look the recipe up by both name and date.
    ''' </summary>
    Private Sub FillRecipeSplitButtonDropDown(sender As Object, e As EventArgs) Handles TSSBRenameRecipe.DropDownOpening, TSSBCopyRecipe.DropDownOpening, TSSBCutRecipe.DropDownOpening, TSSBDeleteRecipe.DropDownOpening
        sender.DropDownItems.Clear()
        For Each CurRecipe In Recipes
            sender.DropDownItems.Add(CurRecipe.Name + " -- " + CurRecipe.DateFormulated)
        Next
    End Sub
    ''' <summary>
    ''' Copies the recipe on screen. Paste later builds a separate recipe from it under a unique
    ''' name.
    ''' </summary>
    Private Sub TSSBCopyRecipe_ButtonClick(sender As Object, e As EventArgs) Handles TSSBCopyRecipe.ButtonClick

        CopiedRecipe = CurrentRecipe
        TSBPasteRecipe.Enabled = True
    End Sub

    ''' <summary>
    ''' The list lookup runs before FoundIt is checked, so a failed parse searches with an empty
    ''' name and the 1/1/1900 default. Both the parse and the match must succeed, or a message shows
    ''' and CopiedRecipe stays unchanged.
    ''' </summary>
    Private Sub TSSBCopyRecipe_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBCopyRecipe.DropDownItemClicked
        Dim CurRecipeName As String = ""
        Dim CurRecipeDate As Date = #1/1/1900#
        Dim SelectedItem As String = e.ClickedItem.Text

        Dim FoundIt As Boolean = ParseNameandDate(SelectedItem, CurRecipeName, CurRecipeDate)
        Dim CurIndex As Integer = Recipes.FindIndex(Function(x) x.Name = CurRecipeName And x.DateFormulated = CurRecipeDate)
        If FoundIt And CurIndex >= 0 Then
            CopiedRecipe = Recipes(CurIndex)
            TSBPasteRecipe.Enabled = True
        Else
            Dim Result = MessageBox.Show("The system could not locate the Recipe '" + SelectedItem + "'." + vbNewLine + vbNewLine + "No Recipe will be copied.", "Recipe Not Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' A vbYes from ChkForIncompleteRecipe stops the paste and leaves the current recipe on screen.
    ''' The name is then made unique, a new recipe is built from CopiedRecipe with today's date,
    ''' saved to the database, appended to Recipes and made current, and the settings, combo and
    ''' grid follow.
    ''' </summary>
    Private Sub TSBPasteRecipe_Click(sender As Object, e As EventArgs) Handles TSBPasteRecipe.Click
        Dim NewRecipeName As String
        Dim RetVal = ChkForIncompleteRecipe()
        If RetVal = vbYes Then Exit Sub
        NewRecipeName = CopiedRecipe.Name
        ' The prompt repeats while the name is taken. For example, pasting "Finisher" when
        ' "Finisher" exists prompts with "Finisher" filled in; "Finisher 2" ends the loop.
        ' InputBox returns an empty string on Cancel, which aborts the paste.
        Do While Not (Recipes.FindIndex(Function(x) x.Name = NewRecipeName) < 0)
            NewRecipeName = InputBox(RM.GetString("Please enter a new name for the Pasted Recipe"), RM.GetString("Enter New Recipe Name"), NewRecipeName)
            If NewRecipeName = "" Then
                fpsRecipes.Focus()
                Exit Sub
            End If
        Loop
        Dim NewRecipe As New clsRecipe(CopiedRecipe, NewRecipeName)
        NewRecipe.DateFormulated = Now
        Call DBAddRecipe(NewRecipe.Name, NewRecipe.DateFormulated, NewRecipe)
        Recipes.Add(NewRecipe)
        ' The recipe that was on screen becomes the fallback if the pasted recipe is later deleted
        ' or cut.
        PreviousRecipe = CurrentRecipe
        CurrentRecipe = Recipes.Last
        My.Settings.CurrentRecipeID = CurrentRecipe.RecipeID
        My.Settings.CurrentRecipeName = CurrentRecipe.Name
        My.Settings.Save()
        Call PopulateRecipeCombo(ComboRecipe, CurrentRecipe.Name)
        ReDrawForm()
        fpsRecipes.Focus()
        Call SetRelatedFormsRefreshStatus()
    End Sub
    ''' <summary>
    ''' ConfirmRecipeDeletion refuses when any period uses the recipe, and otherwise asks Yes or No.
    ''' The database delete comes first. The list is then updated: if PreviousRecipe is a different
    ''' recipe the form returns to it; otherwise it shows the first remaining recipe, or a new
    ''' "Empty Recipe" when none remain, so Recipes is never empty.
    ''' </summary>
    Private Sub TSSBDeleteRecipe_ButtonClick(sender As Object, e As EventArgs) Handles TSSBDeleteRecipe.ButtonClick
        Dim RecipeToDelete As clsRecipe = CurrentRecipe
        Dim rName As String = RecipeToDelete.Name
        Try
            If ConfirmRecipeDeletion(rName) = False Then Exit Sub
            Call DBDeleteRecipe(rName, RecipeToDelete.DateFormulated, True, RecipeToDelete.RecipeID)
            If PreviousRecipe.RecipeID <> CurrentRecipe.RecipeID Then
                CurrentRecipe = PreviousRecipe
                Recipes.Remove(RecipeToDelete)
            Else
                Recipes.Remove(RecipeToDelete)
                If Recipes.Count > 0 Then
                    CurrentRecipe = Recipes.First
                Else
                    CurrentRecipe = New clsRecipe("Empty Recipe", "")
                    Recipes.Add(CurrentRecipe)
                End If
                PreviousRecipe = CurrentRecipe
            End If
            Call PopulateRecipeCombo(ComboRecipe, CurrentRecipe.Name)
            ' With RecipeChanging set, EraseRecipeRows sizes its clear from PreviousRecipe rather
            ' than CurrentRecipe.
            RecipeChanging = True
            ReDrawForm()
            Call SetRelatedFormsRefreshStatus()
        Catch ex As Exception
            Dim Result = MessageBox.Show(RM.GetString("An error occurred while attempting to Delete a Recipe.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Error Deleting Recipe"), MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub
    ''' <summary>
    ''' Finds the chosen recipe by parsed name and date, confirms, and deletes it from the database.
    ''' What follows depends on which recipe it was: the current one falls back as in the button
    ''' handler; the previous one makes PreviousRecipe point at the current recipe instead of the
    ''' removed one; any other recipe is simply taken out of the list.
    ''' </summary>
    Private Sub TSSBDeleteRecipe_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBDeleteRecipe.DropDownItemClicked
        Dim CurRecipeName As String
        Dim CurRecipeDate As Date
        Dim SelectedItem As String = e.ClickedItem.Text

        Try
            TSSBDeleteRecipe.HideDropDown()
            Dim FoundIt As Boolean = ParseNameandDate(SelectedItem, CurRecipeName, CurRecipeDate)
            If FoundIt = False Then
                Dim Result = MessageBox.Show(RM.GetString("The Recipe you selected for deletion was not found.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Recipe Not Found"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim iRecipeIdx As Integer = Recipes.FindIndex(Function(x) x.Name = CurRecipeName And x.DateFormulated = CurRecipeDate)
            If iRecipeIdx = -1 Then
                Dim Result = MessageBox.Show(RM.GetString("The Recipe you selected for deletion was not found.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Recipe Not Found"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If ConfirmRecipeDeletion(CurRecipeName) = False Then
                Exit Sub
            End If
            Dim RecipeToDelete As clsRecipe = Recipes.Item(iRecipeIdx)
            CurRecipeName = RecipeToDelete.Name
            Call DBDeleteRecipe(CurRecipeName, RecipeToDelete.DateFormulated, True, RecipeToDelete.RecipeID)

#Region "Reset Opening Recipe and Previous Recipe If Necessary"
            ' Recipes are compared by RecipeID, so the case chosen does not depend on the two
            ' recipe variables being the same object.
            Select Case (RecipeToDelete.RecipeID)
                Case Is = CurrentRecipe.RecipeID
                    If PreviousRecipe.RecipeID <> CurrentRecipe.RecipeID Then
                        CurrentRecipe = PreviousRecipe
                        Recipes.Remove(RecipeToDelete)
                    Else
                        Recipes.Remove(RecipeToDelete)
                        If Recipes.Count > 0 Then
                            CurrentRecipe = Recipes.First
                        Else
                            CurrentRecipe = New clsRecipe("Empty Recipe", "")
                            Recipes.Add(CurrentRecipe)
                        End If
                        PreviousRecipe = CurrentRecipe
                    End If
                Case Is = PreviousRecipe.RecipeID
                    Recipes.Remove(RecipeToDelete)
                    PreviousRecipe = CurrentRecipe
                Case Else
                    Recipes.Remove(RecipeToDelete)
            End Select
#End Region

            Call PopulateRecipeCombo(ComboRecipe, CurrentRecipe.Name)
            RecipeChanging = True
            ReDrawForm()
            Call SetRelatedFormsRefreshStatus()
            fpsRecipes.Focus()
        Catch ex As Exception
            Dim Result = MessageBox.Show(RM.GetString("An error occurred while attempting to Delete a Recipe.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Error Deleting Recipe"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Because the current recipe's own name is in Recipes, the loop always prompts at least once,
    ''' and it ends when the user gives an unused name or cancels. The database rename runs before
    ''' the in-memory name changes, and the saved recipe name follows.
    ''' </summary>
    Private Sub TSSBRenameRecipe_ButtonClick(sender As Object, e As EventArgs) Handles TSSBRenameRecipe.ButtonClick
        Dim NewRecipeName As String
        NewRecipeName = CurrentRecipe.Name
        Do While Not (Recipes.FindIndex(Function(x) x.Name = NewRecipeName) < 0)
            NewRecipeName = InputBox(RM.GetString("Please enter a new name for the Recipe"), RM.GetString("Enter New Recipe Name"), NewRecipeName)
            If NewRecipeName = "" Then
                Exit Sub
            End If
        Loop
        Call DBEditRecipeName(CurrentRecipe.Name, CurrentRecipe.DateFormulated, NewRecipeName, CurrentRecipe.RecipeID)
        CurrentRecipe.Name = NewRecipeName
        My.Settings.CurrentRecipeName = CurrentRecipe.Name
        My.Settings.Save()
        Call PopulateRecipeCombo(ComboRecipe, CurrentRecipe.Name)
        fpsRecipes.Focus()
        Call SetRelatedFormsRefreshStatus()
    End Sub

    ''' <summary>
    ''' The saved recipe name is updated only when the renamed recipe is the one on screen. The
    ''' combo is refilled with CurrentRecipe still selected, since renaming does not change which
    ''' recipe is shown.
    ''' </summary>
    Private Sub TSSBRenameRecipe_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBRenameRecipe.DropDownItemClicked
        Dim CurRecipeName As String
        Dim CurRecipeDate As Date
        Dim SelectedItem As String = e.ClickedItem.Text

        Try
            Dim NewRecipeName As String
            TSSBRenameRecipe.HideDropDown()
            Dim FoundIt As Boolean = ParseNameandDate(SelectedItem, CurRecipeName, CurRecipeDate)
            If FoundIt = False Then
                Dim Result = MessageBox.Show(RM.GetString("The Recipe you selected for Renaming was not found.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Recipe Not Found"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim iRecipeIdx As Integer = Recipes.FindIndex(Function(x) x.Name = CurRecipeName And x.DateFormulated = CurRecipeDate)
            If iRecipeIdx = -1 Then
                Dim Result = MessageBox.Show(RM.GetString("The Recipe you selected for Renaming was not found.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Recipe Not Found"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim RecipeToRename As clsRecipe = Recipes.Item(iRecipeIdx)
            CurRecipeName = RecipeToRename.Name()
            NewRecipeName = RecipeToRename.Name()

            ' This starts from the recipe's existing name, which is taken, so the prompt shows at
            ' least once; Cancel or an empty name ends the handler with nothing renamed.
            Do While Not (Recipes.FindIndex(Function(x) x.Name = NewRecipeName) < 0)
                NewRecipeName = InputBox(RM.GetString("Please enter a new name for the Recipe"), RM.GetString("Enter New Recipe Name"), NewRecipeName)
                If NewRecipeName = "" Then
                    Exit Sub
                End If
            Loop
            Call DBEditRecipeName(RecipeToRename.Name, RecipeToRename.DateFormulated, NewRecipeName, RecipeToRename.RecipeID)
            RecipeToRename.Name = NewRecipeName
            If RecipeToRename.RecipeID = CurrentRecipe.RecipeID Then
                My.Settings.CurrentRecipeName = RecipeToRename.Name
                My.Settings.Save()
            End If
            Call PopulateRecipeCombo(ComboRecipe, CurrentRecipe.Name)
            fpsRecipes.Focus()
            Call SetRelatedFormsRefreshStatus()
        Catch ex As Exception
            Dim Result = MessageBox.Show(RM.GetString("An error occurred while attempting to Rename a Recipe.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Error Renaming Recipe"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Cut passes False to ConfirmRecipeDeletion: a recipe used by any period is still refused, but
    ''' there is no Yes or No prompt. The recipe is kept in CopiedRecipe, deleted from the database
    ''' and the list, and the same fallback as delete picks what shows next.
    ''' </summary>
    Private Sub TSSBCutRecipe_ButtonClick(sender As Object, e As EventArgs) Handles TSSBCutRecipe.ButtonClick
        Try
            If ConfirmRecipeDeletion(CurrentRecipe.Name, False) = False Then Exit Sub
            CopiedRecipe = CurrentRecipe
            TSBPasteRecipe.Enabled = True
            Dim RecipeToCut As clsRecipe = CurrentRecipe
            Dim rName As String = RecipeToCut.Name
            Call DBDeleteRecipe(rName, RecipeToCut.DateFormulated, True, RecipeToCut.RecipeID)
            If PreviousRecipe.RecipeID <> CurrentRecipe.RecipeID Then
                CurrentRecipe = PreviousRecipe
                Recipes.Remove(RecipeToCut)
            Else
                Recipes.Remove(RecipeToCut)
                If Recipes.Count > 0 Then
                    CurrentRecipe = Recipes.First
                Else
                    CurrentRecipe = New clsRecipe("Empty Recipe", "")
                    Recipes.Add(CurrentRecipe)
                End If
                PreviousRecipe = CurrentRecipe
            End If
            Call PopulateRecipeCombo(ComboRecipe, CurrentRecipe.Name)
            RecipeChanging = True
            ReDrawForm()
            Call SetRelatedFormsRefreshStatus()
        Catch ex As Exception
            Dim Result = MessageBox.Show(RM.GetString("An error occurred while attempting to Cut a Recipe.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Error Cutting Recipe"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' The check for periods using the recipe runs on the parsed name before FoundIt is checked.
    ''' The name and date must still match a listed recipe before anything is copied or deleted.
    ''' </summary>
    Private Sub TSSBCutRecipe_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles TSSBCutRecipe.DropDownItemClicked
        Dim CurRecipeName As String
        Dim CurRecipeDate As Date
        Dim SelectedItem As String = e.ClickedItem.Text

        Try
            Dim FoundIt As Boolean = ParseNameandDate(SelectedItem, CurRecipeName, CurRecipeDate)
            TSSBCutRecipe.HideDropDown()
            If ConfirmRecipeDeletion(CurRecipeName, False) = False Then
                Exit Sub
            End If
            If FoundIt = False Then
                Dim Result = MessageBox.Show(RM.GetString("The Recipe you selected for deletion was not found.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Recipe Not Found"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim iRecipeIdx As Integer = Recipes.FindIndex(Function(x) x.Name = CurRecipeName And x.DateFormulated = CurRecipeDate)
            If iRecipeIdx = -1 Then
                Dim Result = MessageBox.Show(RM.GetString("The Recipe you selected for deletion was not found.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Recipe Not Found"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim RecipeToCut As clsRecipe = Recipes.Item(iRecipeIdx)
            CurRecipeName = RecipeToCut.Name
            ' Set just before the database delete, so a paste can re-add the recipe as a new
            ' record under a unique name.
            CopiedRecipe = RecipeToCut
            TSBPasteRecipe.Enabled = True

            Call DBDeleteRecipe(CurRecipeName, RecipeToCut.DateFormulated, True, RecipeToCut.RecipeID)

#Region "Reset Opening Recipe and Previous Recipe If Necessary"
            Select Case (RecipeToCut.RecipeID)
                Case Is = CurrentRecipe.RecipeID
                    If PreviousRecipe.RecipeID <> CurrentRecipe.RecipeID Then
                        CurrentRecipe = PreviousRecipe
                        Recipes.Remove(RecipeToCut)
                    Else
                        Recipes.Remove(RecipeToCut)
                        If Recipes.Count > 0 Then
                            CurrentRecipe = Recipes.First
                        Else
                            CurrentRecipe = New clsRecipe("Empty Recipe", "")
                            Recipes.Add(CurrentRecipe)
                        End If
                        PreviousRecipe = CurrentRecipe
                    End If
                Case Is = PreviousRecipe.RecipeID
                    Recipes.Remove(RecipeToCut)
                    PreviousRecipe = CurrentRecipe
                Case Else
                    Recipes.Remove(RecipeToCut)
            End Select
#End Region

            Call PopulateRecipeCombo(ComboRecipe, CurrentRecipe.Name)
            RecipeChanging = True
            ReDrawForm()
            Call SetRelatedFormsRefreshStatus()
            fpsRecipes.Focus()
        Catch ex As Exception
            Dim Result = MessageBox.Show(RM.GetString("An error occurred while attempting to Cut a Recipe.") + vbNewLine + vbNewLine + RM.GetString("Please try again."), RM.GetString("Error Cutting Recipe"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' A vbYes from the incomplete-recipe check stops creation. The first prompt offers a default
    ''' name, and later prompts repeat while the name is already in Recipes; an empty entry or
    ''' Cancel ends with focus back on the grid. The new recipe takes the Formulator from
    ''' CurFeedlot, is saved to the database, appended, and becomes current.
    ''' </summary>
    Private Sub TSBCreateRecipe_Click(sender As Object, e As EventArgs) Handles TSBCreateRecipe.Click
        Dim Result As Int32

        Result = ChkForIncompleteRecipe()
        If Result = vbYes Then Exit Sub

        Dim NewRecipeName As String = ""
        NewRecipeName = InputBox(RM.GetString("Please enter a name for the new Recipe"), RM.GetString("Enter New Recipe Name"), RM.GetString("New Recipe Name"))

        If NewRecipeName = "" Then
            fpsRecipes.Focus()
            Exit Sub
        End If

        Do While Not (Recipes.FindIndex(Function(x) x.Name = NewRecipeName) < 0)
            NewRecipeName = InputBox(RM.GetString("The Recipe name you entered already exists.") + vbNewLine + vbNewLine + RM.GetString("Please enter a new name for the Recipe"), RM.GetString("Enter New Recipe Name"), NewRecipeName)
            If NewRecipeName = "" Then
                fpsRecipes.Focus()
                Exit Sub
            End If
        Loop

        Dim NewRecipe As New clsRecipe(NewRecipeName, CurFeedlot.Formulator)
        Call DBAddRecipe(NewRecipe.Name, NewRecipe.DateFormulated, NewRecipe)
        Recipes.Add(NewRecipe)
        PreviousRecipe = CurrentRecipe
        CurrentRecipe = Recipes.Last
        My.Settings.CurrentRecipeID = CurrentRecipe.RecipeID
        My.Settings.CurrentRecipeName = CurrentRecipe.Name
        My.Settings.Save()
        Call PopulateRecipeCombo(ComboRecipe, CurrentRecipe.Name)
        ReDrawForm()
        fpsRecipes.Focus()
        Call SetRelatedFormsRefreshStatus()
    End Sub

    ''' <summary>
    ''' Items are added in Recipes order, so a combo index is the same as a Recipes index;
    ''' ComboRecipe_SelectedIndexChanged depends on this. With no name given it selects Recipes(0),
    ''' which needs at least one recipe. PopulatingComboBox is held for the whole fill so the
    ''' selection handler ignores it.
    ''' </summary>
    Private Sub PopulateRecipeCombo(ByRef RecipeCombo As ComboBox, Optional SelectedItem As String = "")
        PopulatingComboBox = True
        Dim i As Integer
        RecipeCombo.Items.Clear()
        If Not Recipes Is Nothing Then
            If Recipes.Count > 0 Then
                For i = 0 To Recipes.Count - 1
                    RecipeCombo.Items.Add(Recipes(i).Name)
                Next
            End If
        End If
        If SelectedItem <> "" Then
            RecipeCombo.SelectedItem = SelectedItem
        Else
            RecipeCombo.SelectedItem = Recipes(0).Name
        End If
        PopulatingComboBox = False
    End Sub
#Region "Form Resizing Methods"

    ''' <summary>
    ''' Ignored until the form is shown. A maximized window is turned back to Normal at the top-left
    ''' corner with AppearanceFunctions.MaxSize, so Maximized is never the state saved. Size,
    ''' location and state are saved on every resize.
    ''' </summary>
    Private Sub frmRecipes_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If FormShown Then

            Me.SuspendLayout()
            If Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                Me.Location = New System.Drawing.Point(0, 0)
                Me.Size = AppearanceFunctions.MaxSize()
                AppearanceFunctions.ExtendAllColumns(fpsRecipes, 0, ColumnsToExclude, False, True)            ' Automatically extend the widths of all columns but the excluded ones
            End If

            My.Settings.frmRecipesSize = Me.Size
            My.Settings.frmRecipesLocation = Me.Location
            My.Settings.frmRecipesState = Me.WindowState
            My.Settings.Save()

            Me.ResumeLayout(True)
        End If
    End Sub
    ''' <summary>
    ''' Size, then location, then state. SetupFormState can overwrite the size and location when the
    ''' saved state was Maximized.
    ''' </summary>
    Private Sub SetupFormSizeLocState()
        SetupFormSize()
        SetupFormLocation()
        SetupFormState()
    End Sub

    ''' <summary>
    ''' A saved size below 200 in either dimension, including the empty size of a first run, falls
    ''' back to 1150 by 475, and that default is saved.
    ''' </summary>
    Private Sub SetupFormSize()
        If My.Settings.frmRecipesSize.Height < 200 Or My.Settings.frmRecipesSize.Width < 200 Then
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmRecipesSize = Me.Size
            My.Settings.Save()
        Else
            Me.Height = My.Settings.frmRecipesSize.Height
            Me.Width = My.Settings.frmRecipesSize.Width
        End If
    End Sub

    ''' <summary>
    ''' A negative edge is moved to 0; for example, a saved Left of -1920 becomes 0 and Top is left
    ''' as it was. Settings are saved only when something was moved.
    ''' </summary>
    Private Sub SetupFormLocation()
        Dim ChangedLocation As Boolean = False
        Me.Location = My.Settings.frmRecipesLocation
        If Me.Left < 0 Then
            Me.Left = 0
            ChangedLocation = True
        End If
        If Me.Top < 0 Then
            Me.Top = 0
            ChangedLocation = True
        End If
        If ChangedLocation = True Then
            My.Settings.frmRecipesLocation = Me.Location
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' A saved Minimized state opens as Normal. A saved Maximized state opens as Normal at the
    ''' top-left with the default size, in line with how Resize treats maximizing.
    ''' </summary>
    Private Sub SetupFormState()
        If My.Settings.frmRecipesState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        ElseIf My.Settings.frmRecipesState = FormWindowState.Maximized Then
            Me.Left = 0
            Me.Top = 0
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmRecipesSize = Me.Size
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub
    Private Sub SaveFormSizeLocState()
        SaveFormSize()
        SaveFormLocation()
        SaveFormState()
    End Sub

    ''' <summary>
    ''' A zero height or width is replaced by the default size before saving, so the next load does
    ''' not restore an empty window.
    ''' </summary>
    Private Sub SaveFormSize()
        If (Me.Size.Height = 0 Or Me.Size.Width = 0) Then
            Me.SuspendLayout()
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmRecipesSize = Me.Size
        Else
            My.Settings.frmRecipesSize = Me.Size
        End If
        My.Settings.Save()
    End Sub

    Private Sub SaveFormLocation()
        My.Settings.frmRecipesLocation = Me.Location
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Minimized is saved as Normal so the form never reopens minimized.
    ''' </summary>
    Private Sub SaveFormState()
        If Me.WindowState = FormWindowState.Minimized Then
            My.Settings.frmRecipesState = FormWindowState.Normal
        Else
            My.Settings.frmRecipesState = Me.WindowState
        End If
        My.Settings.Save()
    End Sub
#End Region

#Region "ComboBox Selection Handlers"


    ''' <summary>
    ''' Acts only on user choices: not before Shown, not while closing, and not during code-driven
    ''' fills or resets. After the incomplete-recipe check, the new index, ID and name are saved to
    ''' settings, the old recipe becomes PreviousRecipe, and the redraw runs with RecipeChanging set
    ''' so the old recipe's rows are cleared. The first %DM cell is then made active and scrolled
    ''' into view.
    ''' </summary>
    Private Sub ComboRecipe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboRecipe.SelectedIndexChanged
        If FormShown And Not FormIsClosing And Not PopulatingComboBox And Not ResettingComboRecipe Then
            Try
                Dim RetVal = ChkForIncompleteRecipe()
                ' The user chose to stay, so the combo returns to the recipe on screen.
                If RetVal = vbYes Then
                    ResettingComboRecipe = True
                    ' IndexOf relies on combo order matching Recipes order, which
                    ' PopulateRecipeCombo keeps.
                    ComboRecipe.SelectedIndex = Recipes.IndexOf(CurrentRecipe)
                    ResettingComboRecipe = False
                    Exit Sub
                End If
                Dim iRtnIndex As Integer = ComboRecipe.SelectedIndex
                My.Settings.CurrentRecipeSelectedIndex = iRtnIndex
                My.Settings.CurrentRecipeID = Recipes.Item(iRtnIndex).RecipeID
                My.Settings.CurrentRecipeName = Recipes.Item(iRtnIndex).Name
                My.Settings.Save()
                RecipeChanging = True
                PreviousRecipe = CurrentRecipe
                CurrentRecipe = Recipes.Item(iRtnIndex)
                ReDrawForm()
                RecipeChanging = False
                fpsvRecipes.SetActiveCell(RecipeRowsStart, RecipesColsStart + 1)
                fpsRecipes.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
                fpsRecipes.Focus()
            Catch ex As Exception
                MsgBox("An exception occurred while selecting the Recipe in the Recipe Form." + vbNewLine + vbNewLine + "The exception was:  " + vbNewLine + vbNewLine + ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Maps each caption to the key stored in RecipeDefinedBy: "perDM", "perAF", "AmtDM" or
    ''' "AmtAF". Any caption not listed falls back to "perAF". The redraw re-applies column locks,
    ''' header colours and the totals check for the new basis.
    ''' </summary>
    Private Sub ComboDefinedBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboDefinedBy.SelectedIndexChanged
        Dim SelectedVal As String = ComboDefinedBy.SelectedItem
        If FormShown And Not FormIsClosing And Not PopulatingComboBox Then
            Select Case SelectedVal
                Case RM.GetString("% Dry Matter")
                    My.Settings.RecipeDefinedBy = CStr("perDM")
                Case RM.GetString("% As-Fed")
                    My.Settings.RecipeDefinedBy = CStr("perAF")
                Case RM.GetString("Amount Dry Matter")
                    My.Settings.RecipeDefinedBy = CStr("AmtDM")
                Case RM.GetString("Amount As-Fed")
                    My.Settings.RecipeDefinedBy = CStr("AmtAF")
                Case Else
                    My.Settings.RecipeDefinedBy = CStr("perAF")
            End Select
            My.Settings.Save()
            Call SetRelatedFormsRefreshStatus()
            ReDrawForm()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the text was changed. The database row is found by the recipe's name, date
    ''' and ID captured before the change. The last-edited time is set to now on screen and in
    ''' memory, and Modified is cleared so leaving again without typing does nothing.
    ''' </summary>
    Private Sub txtFormulator_Leave(sender As Object, e As EventArgs) Handles txtFormulator.Leave
        If txtFormulator.Modified Then
            Dim sField As String = "Formulator"
            Dim oNewValue As Object
            Dim Name As String = CurrentRecipe.Name
            Dim DateFormulated As Date = CurrentRecipe.DateFormulated
            Dim Id As Long = CurrentRecipe.RecipeID

            oNewValue = txtFormulator.Text
            CurrentRecipe.Formulator = txtFormulator.Text
            Call DBEditRecipe(Name, DateFormulated, sField, oNewValue, Id)
            Dim dTemp As Date = Now()
            txtDateLastEdited.Text = dTemp
            CurrentRecipe.DateLastEdited = dTemp

            txtFormulator.Modified = False
        End If
    End Sub
    ''' <summary>
    ''' The old DateFormulated is captured first because it identifies the record in DBEditRecipe.
    ''' If the text cannot be converted to a date, a message shows and Modified stays True, so the
    ''' next Leave tries the conversion again.
    ''' </summary>
    Private Sub txtDateFormulated_Leave(sender As Object, e As EventArgs) Handles txtDateFormulated.Leave
        If txtDateFormulated.Modified Then
            Dim sField As String = "DateFormulated"
            Dim oNewValue As Object
            Dim Name As String = CurrentRecipe.Name
            Dim DateFormulated As Date = CurrentRecipe.DateFormulated
            Dim Id As Long = CurrentRecipe.RecipeID

            Try
                oNewValue = CType(txtDateFormulated.Text, Date)
            Catch ex As Exception
                MsgBox(RM.GetString("The text:") + vbNewLine + vbNewLine + "        " + txtDateFormulated.Text + vbNewLine + vbNewLine + RM.GetString("Could not be converted into a date.  Please try again."))
                Exit Sub
            End Try
            ' The recipe gets the parsed date through CStr, while the database call gets the Date
            ' value itself.
            CurrentRecipe.DateFormulated = CStr(oNewValue)
            Call DBEditRecipe(Name, DateFormulated, sField, oNewValue, Id)
            Dim dTemp As Date = Now()
            txtDateLastEdited.Text = dTemp
            CurrentRecipe.DateLastEdited = dTemp
            txtDateFormulated.Modified = False
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the formulator box: only when modified, database row found by the unchanged
    ''' name, date and ID, last-edited set to now, and Modified cleared.
    ''' </summary>
    Private Sub txtNotes_Leave(sender As Object, e As EventArgs) Handles txtNotes.Leave
        If txtNotes.Modified Then
            Dim sField As String = "Notes"
            Dim oNewValue As Object
            Dim Name As String = CurrentRecipe.Name
            Dim DateFormulated As Date = CurrentRecipe.DateFormulated
            Dim Id As Long = CurrentRecipe.RecipeID

            oNewValue = txtNotes.Text
            CurrentRecipe.Notes = txtNotes.Text
            Call DBEditRecipe(Name, DateFormulated, sField, oNewValue, Id)
            Dim dTemp As Date = Now()
            txtDateLastEdited.Text = dTemp
            CurrentRecipe.DateLastEdited = dTemp
            txtNotes.Modified = False
        End If
    End Sub

    ''' <summary>
    ''' Asks the cattle group and simulation forms, when open, to reload; the day steps form is
    ''' asked only in Projection mode. A form's RefreshWht is raised only when ReLoad compares
    ''' greater than its pending value, so it is never lowered.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus()
        Dim RefreshStatus As RefreshWhat = RefreshWhat.ReLoad
        If Not IsNothing(FormCattleGroups) Then
            If RefreshStatus > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = RefreshStatus
        End If
        RefreshStatus = RefreshWhat.ReLoad
        If Not IsNothing(FormSimulation) Then
            If RefreshStatus > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = RefreshStatus
        End If
        If My.Settings.ProgramMode = "Projection" Then
            RefreshStatus = RefreshWhat.ReLoad
            If Not IsNothing(FormDaySteps) Then
                If RefreshStatus > FormDaySteps.RefreshWht Then FormDaySteps.RefreshWht = RefreshStatus
            End If
        End If
    End Sub
#End Region

#Region "Form Shown to User"
    ''' <summary>
    ''' Selectors refreshes the DefinedBy combo and redraws. ReLoad reloads Recipes from the database,
    ''' which may change CurrentRecipe, refills the recipe combo, then redraws.
    ''' </summary>
    Private Sub frmRecipes_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter, MyBase.GotFocus, MyBase.Activated
        ' Handles Enter, GotFocus and Activated, so it can run several times for one activation;
        ' resetting RefreshWht to None means only the first run does the work.
        Select Case RefreshWht
            Case RefreshWhat.None       ' No refresh required, just use the information already on the screen.
            Case RefreshWhat.Selectors  ' refresh combo boxes, then just use the information already on the screen.
                PopulatingComboBox = True
                Call PopulateRecipeDefinedByCombo(ComboDefinedBy, My.Settings.RecipeDefinedBy)
                PopulatingComboBox = False
                Call ReDrawForm()
            Case RefreshWhat.ReLoad     ' Reload the recipes then redraw the screen.
                ' Reloading can pick a different CurrentRecipe when the saved ID is no longer in
                ' the list, so the combo is refilled before the redraw.
                Call LoadRecipes()
                Call PopulateRecipeCombo(ComboRecipe, CurrentRecipe.Name)
                Call ReDrawForm()
        End Select
        RefreshWht = RefreshWhat.None
        Me.BringToFront()
    End Sub
#Region "Form Concluding Tasks"
    Private Sub frmRecipes_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        FormRecipe = Nothing
    End Sub
    ''' <summary>
    ''' The result is not used here. The check is skipped while closing, because FormClosing runs
    ''' its own, and while a feed is being edited.
    ''' </summary>
    Private Sub frmRecipes_Leave(sender As Object, e As EventArgs) Handles MyBase.Leave
        Dim RetVal As Int32
        Dim LeavingForm As Boolean = True

        If Not FormIsClosing And Not EditingAFeed Then RetVal = ChkForIncompleteRecipe(LeavingForm)
    End Sub
    ''' <summary>
    ''' A vbYes from the check cancels the close and clears FormIsClosing so the other handlers work
    ''' again; otherwise the window size, location and state are saved.
    ''' </summary>
    Private Sub frmRecipes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        FormIsClosing = True
        Dim Result = ChkForIncompleteRecipe()
        If Result = vbYes Then
            e.Cancel = True
            FormIsClosing = False
        Else
            Call SaveFormSizeLocState()
        End If
    End Sub

    ''' <summary>
    ''' Passes the total for the active basis to CheckForIncompleteRecipe: the %DM total when
    ''' RecipeDefinedBy is "perDM", and the %AF total for every other setting, including "AmtDM" and
    ''' "AmtAF". Callers treat a vbYes result as a signal to stop what they were doing.
    ''' </summary>
    Private Function ChkForIncompleteRecipe(Optional ByVal LeavingForm As Boolean = False) As Int32
        Dim RecipeTotal As Single
        Dim Result As Int32

        If CStr(My.Settings.RecipeDefinedBy) = "perDM" Then
            RecipeTotal = CurrentRecipe.perDMTotal
        Else
            RecipeTotal = CurrentRecipe.perAFTotal
        End If
        Result = CheckForIncompleteRecipe(RecipeTotal, LeavingForm)
        Return Result
    End Function
#End Region

    ''' <summary>
    ''' Re-stretches the non-button columns once the user finishes dragging the window's size.
    ''' </summary>
    Private Sub frmRecipes_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Call AppearanceFunctions.ExtendAllColumns(fpsRecipes, 0, ColumnsToExclude, False, True)            ' Automatically extend the widths of all columns but the excluded ones
    End Sub
#Region "Misc Methods"
    ''' <summary>
    ''' Sums the widths of the columns the control spans. Absolute columns count as their set width;
    ''' percent columns get their share of the width left after all absolute columns; AutoSize
    ''' columns count as 0. Example: a panel 600 wide with columns Absolute 100, Percent 50 and
    ''' Percent 50 leaves 500, so a control spanning the last two gets 500. It returns -1 when
    ''' either argument is Nothing or an error occurs.
    ''' </summary>
    Private Function GetWidthOfCntrlInTLP(ByVal TLP As TableLayoutPanel, ByVal Cntrl As Control) As Single
        Dim FirstColIdx As Integer
        Dim LastColIdx As Integer
        Dim CurColIdx As Integer
        Dim RVal As Single = 0.0
        Dim CurColWidth As Single = 0.0
        Dim AbsTot As Single = 0.0
        Dim PctTot As Single = 0.0
        Dim AutTot As Single = 0.0
        Dim AvailWidth As Single = 0.0

        Try
            If Not IsNothing(Cntrl) And Not IsNothing(TLP) Then
                Dim ColStyles = TLP.ColumnStyles
                For Each cs In ColStyles
                    Select Case cs.SizeType
                        Case Is = SizeType.Absolute
                            AbsTot += cs.Width
                        Case Is = SizeType.Percent
                            PctTot += cs.Width
                        Case Is = SizeType.AutoSize
                            AutTot += cs.Width
                        Case Else
                    End Select
                Next
                AvailWidth = (TLP.Width - AbsTot)


                FirstColIdx = TLP.GetColumn(Cntrl)
                LastColIdx = FirstColIdx + TLP.GetColumnSpan(Cntrl) - 1
                For CurColIdx = FirstColIdx To LastColIdx
                    With ColStyles(CurColIdx)
                        If .SizeType = SizeType.Absolute Then
                            CurColWidth = .Width
                        ElseIf .SizeType = SizeType.Percent Then
                            CurColWidth = ((.Width / 100.0) * AvailWidth)
                        ElseIf .SizeType = SizeType.AutoSize Then
                            CurColWidth = 0.0
                        Else
                            CurColWidth = 0.0
                        End If
                    End With
                    RVal += CurColWidth
                Next
                Return RVal
            Else
                Return -1.0
            End If
        Catch ex As Exception
            Return -1.0

        End Try

    End Function

    ''' <summary>
    ''' Looks up the periods that use the recipe by its name. If there are any, it lists them and
    ''' returns False whatever RequiresConfirmation is. Otherwise it asks Yes or No, with No as the
    ''' default button, only when confirmation is required, and returns True straight away when it
    ''' is not.
    ''' </summary>
    Private Function ConfirmRecipeDeletion(ByVal RecipeName As String, Optional RequiresConfirmation As Boolean = True) As Boolean
        Dim PeriodsWithRecipeList As New List(Of String)
        Dim Msg As String = ""
        PeriodsWithRecipeList = DBGetPeriodsUsingRecipe(RecipeName)
        If PeriodsWithRecipeList.Count > 0 Then
            Msg = RM.GetString("Recipe") + " '" + RecipeName + "' " + RM.GetString("is used in the following Periods:") + vbNewLine + vbNewLine
            Msg = Msg + "      " + RM.GetString("Cattle Group -- Period -- Start Date") + vbNewLine + vbNewLine
            ' *** Append To the Message the name of each Period that uses the Recipe. ***
            Dim GrpPd As String
            For Each GrpPd In PeriodsWithRecipeList
                Msg = Msg + "      " + GrpPd + vbNewLine
            Next
            Msg = Msg + vbNewLine
            Msg = Msg + RM.GetString("You cannot delete") + " '" + RecipeName + "' " + RM.GetString("until you replace it in the Periods, delete the Periods, or delete the parent Cattle Groups.")
            Dim Result = MessageBox.Show(Msg, RM.GetString("Cannot Delete Recipe"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False    ' ************* CANNOT DELETE THE RECIPE *************
        Else
            If RequiresConfirmation = True Then
                Msg = RM.GetString("Recipe") + " '" + RecipeName + "' " + RM.GetString("is not currently used in any Period in any Cattle Group, so you are allowed to delete it.") + vbNewLine + vbNewLine + vbNewLine + vbNewLine
                Msg = Msg + RM.GetString("Are you sure you want to delete") + " '" + RecipeName + "'?."
                Dim Result = MessageBox.Show(Msg, RM.GetString("Confirm Recipe Deletion"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If Result = DialogResult.No Then
                    Return False    ' ************* CANNOT DELETE THE RECIPE *************
                Else
                    Return True
                End If
            Else
                Return True
            End If
        End If

    End Function
#End Region
#End Region
#End Region
End Class
