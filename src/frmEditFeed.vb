' Edits one feed in a four-column FarPoint spreadsheet. Column 0 holds row labels and section
' toggle buttons, column 1 the feed's current values (locked), column 2 an editable copy, and
' column 3 the percent difference between them. Load copies CurFeed into Fd, then SetUp rebuilds
' the sheet: SetUpFeedRowHeaders lays out rows with language-neutral Tags and records each
' section's button, start and end rows, SetUpFeedValuesColumn fills columns 1 and 2 in that same
' row order, and ShowHideRows collapses sections from saved settings. Each cell edit runs
' EditModeOn, then EditModeOff and Input_Check, which validate the value, keep paired rows in
' step, push it into Fd and refresh the Difference column. The flags noEditing and SettingUp
' suppress that path while code writes cells itself, and OK saves Fd to the database while Cancel
' or closing leaves the database untouched.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Public Class frmEditFeed

#Region " Global Declarations "

    ''' <summary>
    ''' Captured by fpFeed_EditModeOn before a cell is edited, written back by fpFeed_EditModeOff
    ''' when Input_Check rejects the new value, compared against the new value inside Input_Check,
    ''' and reset to Nothing after every edit completes.
    ''' </summary>
    Private Feeds_holdVal As Object    '=   holds current value while editing

    ''' <summary>
    ''' True only while SetUpFeedSpread fills the sheet; Input_Check returns "OK" at once while it
    ''' is set, so values written during setup are never treated as user edits or pushed into Fd.
    ''' </summary>
    Private SettingUp As Boolean   'Set this to avoid recursion in Feeds_Change().

    'selRow holds the row clicked on in FpFeed to be used in methods called through the timer
    Private selRow As Integer

    'selCol holds the column clicked on in FpFeed used in methods called through the timer
    Private selCol As Integer

    'rtMouseBtn signals that the mouse's right button is held down - used to disable certain functions
    Private rtMouseBtn As Boolean = False

    ''' <summary>
    ''' fpFeed_EditModeOff exits immediately while this is True, so SetUp and fpFeed_ButtonClicked
    ''' raise it around their own cell and row changes to keep validation from running on them.
    ''' </summary>
    Private noEditing As Boolean    '=   Set this flag to true in fpFeed event
    '   handlers when code is modifying cells on the
    '   spreadsheet to suppress interrupts.

    'Feed ID being edited or added
    Public FeedID As String

    'Current Crude Protien (CP) value being used in computations throughout form (coded for ADIP & NDIP)
    Private curCP As Single

    'Current Soluble Protein (SP) value being used in computations throughout form (coded for RDP & RUP)
    Private curSP As Single

    'Current Neutral Detergent Fiber (NDF) value being used in computations throughout form (coded for lignin)
    Private curNDF As Single

    Private FeedSource As String   'Value to hold original value of feed source being edited.
    Private FeedLocation As String  'Value to hold original value of feed source being edited.
    ''' <summary>
    ''' Working copy of the current feed: Input_Check writes each accepted edit into it through
    ''' Edit_Feed_Value (or Name directly), and btnOK_Click passes it to DBUpdateFeed.
    ''' </summary>
    Public Fd As clsFeed    '   clsFeed object being edited
    Private OrigFd As clsFeed
    ''' <summary>
    ''' Set when Edit_Feed_Value accepts an edit; FormClosing asks the user to confirm discarding
    ''' changes while it is True, which is why OK and Cancel both clear it before calling Close.
    ''' </summary>
    Private EditsMade As Boolean = False   'flag specifying whether edits were made

    Private FE As Feed_Edits  '   stores feed edit values
    Private Feed_Renamed As Boolean = False    'flag specifying feed name was changed
    ''' <summary>
    ''' Set on the first accepted change other than price; it makes Input_Check stamp the Last
    ''' Update Date cell once and makes btnOK_Click set Fd.LastUpdateDate to now.
    ''' </summary>
    Private Feed_Edited As Boolean = False     'flag specifying feed was edited or added
    ''' <summary>
    ''' Set when a price is entered; btnOK_Click then stamps Fd.Price_LastUpdateDate and saves the
    ''' feed even if nothing else changed.
    ''' </summary>
    Private Feed_Price_Changed As Boolean = False   'flag specifying feed price was changed
    ''' <summary>
    ''' Set by a rename or by a Source, Source ID or Mill_ID change; btnOK_Click then also calls
    ''' DBUpdateProFeedIDInRecipeFeeds after saving the feed.
    ''' </summary>
    Private ProFeedID_Changed As Boolean = False    'flag specifying ProFeedID has changed
    Private newName As String = ""             'store new feed name if nec.
    ''' <summary>
    ''' -1 marks "not yet set"; SetUpFeedSpread loads it from Fd.WorkingPrice before any editing
    ''' starts.
    ''' </summary>
    Private orgPrice As Single = -1  'Price (if changed) to be updated in required table
    ''' <summary>
    ''' -1 until Input_Check stores the edited price, already converted back from the per-ton
    ''' display unit by RetrievePerTon.
    ''' </summary>
    Private newPrice As Single = -1  'Price (if changed) to be updated in required table

#End Region

    Private cboBooleanstr() As String     'Values for cboBoolean
    ''' <summary>
    ''' One ComboBoxCellType instance is assigned to every True/False cell, so changing its Items or
    ''' MaxDrop in DefineComboBoxSettings affects all of them at once.
    ''' </summary>
    Private cboBoolean As New CellType.ComboBoxCellType 'shared by multiple cells

    Private cboFeedTypestr() As String     'Values for cboFeedType
    ''' <summary>
    ''' Shared by the Feed Type cells in column 2; its 17 items are filled in DefineComboBoxSettings
    ''' before SetUpFeedSpread assigns it.
    ''' </summary>
    Private cboFeedType As New CellType.ComboBoxCellType    'shared by multiple cells

    Private GeneralType As New CellType.GeneralCellType
    ''' <summary>
    ''' Made non-wrapping in DefineComboBoxSettings.
    ''' </summary>
    Private noWrap As New CellType.GeneralCellType  'Prevents word wrap in a cell
    Private genCell As New CellType.GeneralCellType

    ''' <summary>
    ''' Mirrors My.Settings.Edit_Feeds_Dialog_Show_Notes; when False, row 5 of tlpPanel is given
    ''' height 0 so the notes box takes no space.
    ''' </summary>
    Private ShowFeedNotes As Boolean = False    'Determines if Feed Notes are shown initially in dialog
    ''' <summary>
    ''' Set in the Shown event so frmEditFeed_Resize ignores the resizes that happen while the form
    ''' is still being built.
    ''' </summary>
    Private FormShown As Boolean = False  'Flag to determine when Form Shown event fires

    ''' <summary>
    ''' Fallback size used when the saved size is below 200 pixels, zero, or was saved while
    ''' maximized.
    ''' </summary>
    Private FormDefaultWidth As Integer = 615             ' = Me.MinimumSize.Width
    Private FormDefaultHeight As Integer = 615            ' = Me.MinimumSize.Height

#Region "Key Row #'s"
    ''' <summary>
    ''' Row indexes of the two-state toggle buttons in column 0, assigned by SetUpFeedRowHeaders;
    ''' fpFeed_ButtonClicked compares the clicked row against them to know which section to show or
    ''' hide.
    ''' </summary>
    Private GI_Button As Integer
    Private CE_Button As Integer
    Private MV_Button As Integer
    Private ADD_Button As Integer
    Private OPTDEF_Button As Integer
    Private DEFAMT_Button As Integer
    Private AA_Button As Integer
    Private FA_Button As Integer
    Private RATES_Button As Integer
    Private MVBA_Button As Integer
    Private ID_Button As Integer
    Private FMI_Button As Integer
    Private TAB_Button As Integer
    Private MYCO_Button As Integer
    Private OTHER_Button As Integer

    ''' <summary>
    ''' First data row of each section; ShowHideRows finds each section's button at Start - 1, so a
    ''' button must sit directly above its section's first row.
    ''' </summary>
    Private GI_Start As Integer
    Private CE_Start As Integer
    Private MV_Start As Integer
    Private ADD_Start As Integer
    Private OPTDEF_Start As Integer
    Private DEFAMT_Start As Integer
    Private AA_Start As Integer
    Private FA_Start As Integer
    Private RATES_Start As Integer
    Private MVBA_Start As Integer
    Private ID_Start As Integer
    Private FMI_Start As Integer
    Private TAB_Start As Integer
    Private MYCO_Start As Integer
    Private OTHER_Start As Integer

    ''' <summary>
    ''' Last data row of each section; sections with no rows get End = Start - 1, so the For loops
    ''' in ShowHideRows and fpFeed_ButtonClicked run zero times for them.
    ''' </summary>
    Private GI_End As Integer
    Private CE_End As Integer
    Private MV_End As Integer
    Private ADD_End As Integer
    Private OPTDEF_End As Integer
    Private DEFAMT_End As Integer
    Private AA_End As Integer
    Private FA_End As Integer
    Private RATES_End As Integer
    Private MVBA_End As Integer
    Private ID_End As Integer
    Private FMI_End As Integer
    Private TAB_End As Integer
    Private MYCO_End As Integer
    Private OTHER_End As Integer

    ''' <summary>
    ''' TFA (%EE) appears twice, in Common Edits and in Fatty Acids; Input_Check copies an edit in
    ''' either row into the other using these two indexes.
    ''' </summary>
    Private TFA_EE_Row1 As Integer
    Private TFA_EE_Row2 As Integer
#End Region

    ''' <summary>
    ''' Runs once per form instance: maps Enter to move down a row, makes the working copy of
    ''' CurFeed, restores the saved screen position, then builds the sheet through SetUp.
    ''' </summary>
    Private Sub frmEditFeed_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim IM As New InputMap

        ' GetInputMap returns the grid's own map, so the freshly created InputMap is simply
        ' replaced and the Put below changes the grid's key handling directly.
        IM = Me.fpFeed.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        IM.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextRow)

        'Get values for the current feed being viewed.
        Fd = New clsFeed(CurFeed)
        ' Taken from the copy so the window title set in SetUp names the feed being edited.
        FeedID = Fd.ID
        OrigFd = New clsFeed(CurFeed)

        'Set form size and position.
        SetupFormLocation()

        SetUp()
    End Sub

    ''' <summary>
    ''' fpFeed_EditModeOff skips validation whenever curScreen is not "Edit Feed", so this must be
    ''' reset each time the dialog regains focus from another screen.
    ''' </summary>
    Private Sub frmEditFeed_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        curScreen = "Edit Feed"
    End Sub

    ''' <summary>
    ''' Rebuilds the whole dialog: clears the change flags, resets and styles the grid, builds rows
    ''' and values, applies section visibility, then sizes the grid and form to fit the four
    ''' columns.
    ''' </summary>
    Public Sub SetUp()
        Dim maxcol As Integer = 0
        Dim sc As Integer = 0
        Feed_Renamed = False    'Set flag for feed renamed to false.
        Feed_Edited = False     'Set flag for feed edited to false.
        Feed_Price_Changed = False 'Set flag for feed price changed to false.
        newName = ""            'Null-ify newName.
        newPrice = -1           'Set newPrice.
        fpFeed.InterfaceRenderer = ei
        Me.Font = My.Settings.ProgramFont

        ' Window caption is the localized word for Edit followed by the feed ID taken in Load.
        Me.Text = RM.GetString("Edit") & " " & FeedID

        FeedID = FeedID

        'Show / hide notes section of form.
        If My.Settings.Edit_Feeds_Dialog_Show_Notes = False Then
            ShowFeedNotes = False
            ' Row 5 of tlpPanel holds the notes box; height 0 collapses it and 175 shows it, the
            ' same values btnNotes_Click toggles between.
            tlpPanel.RowStyles.Item(5).Height = 0
            btnNotes.Text = RM.GetString("SHOW NOTES")
        Else
            ShowFeedNotes = True
            tlpPanel.RowStyles.Item(5).Height = 175
            btnNotes.Text = RM.GetString("HIDE NOTES")
        End If

        'Set button text and locations.
        btnOK.Text = RM.GetString("OK")
        btnPrint.Text = RM.GetString("Print")
        btnCancel.Text = RM.GetString("Cancel")

        ' Cleared so a stale value from an earlier edit cannot be restored or compared against.
        Feeds_holdVal = Nothing

        'Set flag to true when code is modifying cells on the spreadsheet to suppress interrupts.
        noEditing = True

        Dim ctl As Object

        'Remove data in spreadsheet.
        fpFeed.Reset()
        ' Headers are hidden here after Reset; SetUpFeedSpread later turns the column header back
        ' on for the four column titles.
        fpFeed.Sheets(0).RowHeader.Visible = False
        fpFeed.Sheets(0).ColumnHeader.Visible = False

        'Set Adjustable Font.
        With fpFeed
            .Font = My.Settings.ProgramFont
            .Sheets(0).AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .Sheets(0).AlternatingRows(1).BackColor = My.Settings.EvenRowColor
            ' CurrentCell is only the starting mode; SetUpFeedSpread switches ButtonDrawMode to
            ' Always so the section toggle buttons are always drawn.
            .ButtonDrawMode = ButtonDrawModes.CurrentCell
            .EditModeReplace = True
            .EditModePermanent = True
            .BackColor = Color.White
            .Sheets(0).GrayAreaBackColor = Color.White

            Dim IM As New InputMap

            ' The same Enter mapping as in Load is applied again here after Reset, so Enter keeps
            ' moving down a row on every rebuild.
            IM = Me.fpFeed.GetInputMap(InputMapMode.WhenAncestorOfFocused)
            IM.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextRow)

        End With

        'Initialize dropdown comboboxes.
        DefineComboBoxSettings()

        ' Builds labels, both value columns and the Difference column; it must run after
        ' DefineComboBoxSettings because column 2 uses the combo cell types.
        SetUpFeedSpread() ' setup a sheet for reporting on these times

        'Fix bug in FP spread - rows and columns don't unhide themselves after changing number of rows to 1 and back again.
        fpFeed.Sheets(0).Rows(1).Visible = True
        ' Rows 1 to 3 are forced visible before ShowHideRows applies the section settings.
        fpFeed.Sheets(0).Rows(2).Visible = True
        fpFeed.Sheets(0).Rows(3).Visible = True

        'Show / hide proper sections of Edit Feed dialog.
        ShowHideRows()

        'Size Columns
        SizeColumns()

        'Size Form Width
        'Add the width of the vertical scroll bar, if present, to the width of the spreadsheet.
        Dim VertScrBarWidth As Integer = 0
        Dim ctl2 As FarPoint.Win.Spread.FpVerticalScrollBar
        ' Searches the grid's child controls for its vertical scroll bar so its width can be
        ' added; the width stays 0 when no bar is found or it has zero width.
        For Each ctl In fpFeed.Controls
            If TypeOf (ctl) Is FarPoint.Win.Spread.FpVerticalScrollBar Then
                ctl2 = New FarPoint.Win.Spread.FpVerticalScrollBar
                ctl2 = ctl
                If ctl2.Width > 0 Then VertScrBarWidth = ctl2.Width
                Exit For
            End If
        Next ctl
        With fpFeed
            ' Grid width is the four column widths plus the scroll bar plus six times the numeric
            ' value of the border style; for example columns of 160, 120, 120 and 90, a 17-pixel
            ' bar and a border value of 1 give 513.
            maxcol = .Sheets(0).Columns(0).Width + .Sheets(0).Columns(1).Width + .Sheets(0).Columns(2).Width + .Sheets(0).Columns(3).Width + VertScrBarWidth + (6 * fpFeed.BorderStyle)
            .Width = maxcol
        End With

        ' The form is made 10 pixels wider than the grid; its height is 85% of the main form's
        ' client height.
        sc = maxcol + 10

        'Make it so the form is still visible if invoked from flex form when SideBarLayout is double.
        Me.Size = New Size(CInt(sc), CInt(0.85 * FormMain.ClientSize.Height))

        ' The same call is made by btnNotes_Click, SizeColumns and the SizeChanged handler
        ' whenever the grid or form width changes.
        ExtendColumn(fpFeed, 3, 0)

        ' From here on, user edits go through fpFeed_EditModeOff and Input_Check.
        noEditing = False
    End Sub

    ''' <summary>
    ''' Fills the shared combo cell types with localized item text; must run before SetUpFeedSpread
    ''' assigns them to cells.
    ''' </summary>
    Public Sub DefineComboBoxSettings()
        'cboBoolean can be used for any mono cell with True/False values.
        ReDim cboBooleanstr(1)
        cboBooleanstr(0) = RM.GetString("True")
        cboBooleanstr(1) = RM.GetString("False")
        cboBoolean.Items = cboBooleanstr
        cboBoolean.MaxDrop = 2

        ' ReDim takes the upper bound, so 16 gives 17 feed types indexed 0 to 16.
        ReDim cboFeedTypestr(16)
        cboFeedTypestr(0) = RM.GetString("Additive")
        cboFeedTypestr(1) = RM.GetString("Amino Acid")
        cboFeedTypestr(2) = RM.GetString("Animal Protein")
        cboFeedTypestr(3) = RM.GetString("Commercial Fat")
        cboFeedTypestr(4) = RM.GetString("Commercial Min/Vit")
        cboFeedTypestr(5) = RM.GetString("Commercial Protein")
        cboFeedTypestr(6) = RM.GetString("Energy")
        cboFeedTypestr(7) = RM.GetString("Fat")
        cboFeedTypestr(8) = RM.GetString("Grain Type Forage")
        cboFeedTypestr(9) = RM.GetString("Hay Crop Forage")
        cboFeedTypestr(10) = RM.GetString("Min/Vit")
        cboFeedTypestr(11) = RM.GetString("Plant Protein")
        cboFeedTypestr(12) = RM.GetString("Calf Liquid Feed")
        cboFeedTypestr(13) = RM.GetString("Tropical Energy")
        cboFeedTypestr(14) = RM.GetString("Tropical Grain Forage")
        cboFeedTypestr(15) = RM.GetString("Tropical Hay Crop Forage")
        cboFeedTypestr(16) = RM.GetString("Tropical Protein")
        cboFeedType.Items = cboFeedTypestr
        ' The dropdown shows six types at a time and scrolls for the remaining eleven.
        cboFeedType.MaxDrop = 6

        noWrap.WordWrap = False
    End Sub

    ''' <summary>
    ''' Builds the sheet contents: a deliberately oversized sheet is filled with labels, trimmed to
    ''' the rows actually used and four columns, then both value columns, the Difference column and
    ''' row shading are set.
    ''' </summary>
    Public Sub SetUpFeedSpread()
        Dim maxcol As Integer = 0
        Dim maxrow As Integer = 0
        Dim sc As Integer = 0
        ' Keeps Input_Check from treating the cell writes below as user edits; cleared at the end
        ' of this method.
        SettingUp = True

        fpFeed.ButtonDrawMode = ButtonDrawModes.Always

        With Me.fpFeed.Sheets(0)
            .SheetName = RM.GetString("Edit Feed")

            .RowHeader.DefaultStyle.BackColor = Color.WhiteSmoke

            .ColumnHeader.DefaultStyle.BackColor = Color.WhiteSmoke

            .SheetCornerStyle.BackColor = Color.WhiteSmoke

            ' Sized large first so that every row index SetUpFeedRowHeaders writes exists; the
            ' counts are trimmed at once to the rows used and to four columns.
            .Columns.Count = 300
            .Rows.Count = 350
            .ColumnHeader.Visible = True
            .RowHeader.Visible = False

            .RowHeader.Rows(0).Font = My.Settings.ProgramFontEmphatic

            .Columns(0).Label = " "
            .Columns(1).Label = RM.GetString("Current Feed Value")
            .Columns(2).Label = RM.GetString("New Version")
            .Columns(3).Label = RM.GetString("Difference")

            .Columns(0).VerticalAlignment = CellVerticalAlignment.Center
            .Columns(1).VerticalAlignment = CellVerticalAlignment.Center
            .Columns(2).VerticalAlignment = CellVerticalAlignment.Center
            .Columns(3).VerticalAlignment = CellVerticalAlignment.Center

            ' Returns the number of rows it laid out, 52 with the current sections, which becomes
            ' the sheet's row count.
            maxrow = SetUpFeedRowHeaders(fpFeed.Sheets(0))
            maxcol = 4

            .Columns.Count = maxcol
            .Rows.Count = maxrow

            .Columns(0).Width = .Columns(0).GetPreferredWidth
            .Columns(0).BackColor = Color.White


            ' Records the stored price before any editing; SetUpFeedCols then shows it converted
            ' per ton.
            orgPrice = Fd.WorkingPrice

            'Set feed values for current feed values in column 1.
            SetUpFeedCols(Fd)

            'Resize Comparison Column Comparing Values from Change
            SetUpComparisonColumn()

            SizeColumns()

            ' Freezes the first three rows (Feed Name, Source, Source ID) so they stay in view
            ' while the other sections scroll.
            .FrozenRowCount = 3

            'Set shading from row to row
            Dim r As Integer
            ' Shades only column 1, alternating by row index: even rows start from OddRowColor and
            ' odd rows from EvenRowColor, each added as an integer ARGB value to a translucent
            ' near-white.
            For r = 0 To .Rows.Count - 1
                If r Mod 2 = 0 Then
                    .Cells(r, 1).BackColor = Color.FromArgb(My.Settings.OddRowColor.ToArgb + Color.FromArgb(100, 250, 250, 250).ToArgb)
                Else
                    .Cells(r, 1).BackColor = Color.FromArgb(My.Settings.EvenRowColor.ToArgb + Color.FromArgb(100, 250, 250, 250).ToArgb)
                End If
            Next

        End With

        ' Row heights are scaled by the user's multiplier across every row, including hidden ones.
        Call SetRowHeights(fpFeed.ActiveSheet, 0, fpFeed.ActiveSheet.RowCount - 1, My.Settings.RowHeightMultiplier)

        ' The notes box shows the feed's notes; btnOK_Click later compares the trimmed text
        ' against them to detect a change.
        txtNotes.Text = Fd.Notes

        SettingUp = False
    End Sub


    ''' <summary>
    ''' Writes the localized label into column 0 of each row and a language-neutral key into the
    ''' row's Tag; other methods find rows by Tag, never by label text. Rows are added in a fixed
    ''' order that SetUpFeedValuesColumn repeats row for row, so inserting or moving a row here
    ''' means doing the same there. Returns the next free row index, which is the total row count.
    ''' </summary>
    Public Function SetUpFeedRowHeaders(ByRef sht As SheetView) As Integer
        Dim tmpCT As New CellType.GeneralCellType
        tmpCT.WordWrap = False

        Dim s As Integer
        Dim EnergyUnitsToUse As String

        ' Energy label suffix comes from two settings; for example EnergyUnits "Mcal" with Metric
        ' False gives " (Mcal/lb)", and any other EnergyUnits value falls to the MJ labels.
        If My.Settings.EnergyUnits = "Mcal" Then
            If My.Settings.Metric = True Then
                EnergyUnitsToUse = " (" & RM.GetString("Mcal/kg") & ")"
            Else
                EnergyUnitsToUse = " (" & RM.GetString("Mcal/lb") & ")"
            End If
        Else
            If My.Settings.Metric = True Then
                EnergyUnitsToUse = " (" & RM.GetString("MJ/kg") & ")"
            Else
                EnergyUnitsToUse = " (" & RM.GetString("MJ/lb") & ")"
            End If
        End If

        'Set up row labels on cells on row header.
        s = 0
        With sht
            .Cells(s, 0).Text = RM.GetString("Feed Name")
            ' Input_Check, SetUpComparisonColumn and fpFeed_CellClick switch on this key, so it
            ' must match their Case strings exactly.
            .Rows(s).Tag = "Feed Name"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            ' All label cells share one non-wrapping general cell type so long labels stay on one
            ' line.
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Source")
            .Rows(s).Tag = "Source"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Source ID")
            .Rows(s).Tag = "Source ID"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Mill ID")
            .Rows(s).Tag = "Mill_ID"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            ' The price label carries the currency setting and a per-metric-ton or per-ton unit to
            ' match the DisplayPerTon conversion used for the value.
            If My.Settings.Metric = True Then
                .Cells(s, 0).Text = RM.GetString("Price") & " (" & My.Settings.CurrencyUnits & "/MT)"
            Else
                .Cells(s, 0).Text = RM.GetString("Price") & " (" & My.Settings.CurrencyUnits & "/Ton)"
            End If
            .Rows(s).Tag = "Working Price"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Edited By")
            .Rows(s).Tag = "Edited By"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Last Update Date")
            .Rows(s).Tag = "Last Update Date"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Price Last Update Date")
            .Rows(s).Tag = "Price Last Update Date"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1


            ' A two-state button: its Value from the saved setting decides whether Text or
            ' TextDown shows; it is left unlocked so it can be clicked, though ShowHideRows
            ' relocks it for excluded sections.
            Dim btn As New CellType.ButtonCellType
            btn.TwoState = True
            btn.Text = RM.GetString("Show General Info")
            btn.TextDown = RM.GetString("Hide General Info")
            .Cells(s, 0).CellType = btn
            .Cells(s, 0).Value = My.Settings.Show_GeneralInfo
            .Cells(s, 0).Locked = False
            ' With the current layout this is row 8, right after the eight fixed rows 0 to 7.
            GI_Button = s
            s = s + 1

            ' The section's first data row sits directly under its button (row 9 here), the layout
            ' ShowHideRows relies on when it uses Start - 1.
            GI_Start = s
            .Cells(s, 0).Text = RM.GetString("Feed Type")
            .Rows(s).Tag = "Feed Type"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Purchased")
            .Rows(s).Tag = "Purchased"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            ' Density label and Tag both change with the unit setting, so the Tag is "Density
            ' (kg/cu. m)" or "Density (lbs/cu. ft)".
            If My.Settings.Metric = True Then
                .Cells(s, 0).Text = RM.GetString("Density") & " (" & RM.GetString("kg/cu. m") & ")"
                .Rows(s).Tag = "Density (kg/cu. m)"
            Else
                .Cells(s, 0).Text = RM.GetString("Density") & " (" & RM.GetString("lbs/cu. ft") & ")"
                .Rows(s).Tag = "Density (lbs/cu. ft)"
            End If
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1
            GI_End = s - 1


            Dim btn1 As New CellType.ButtonCellType
            btn1.TwoState = True
            btn1.Text = RM.GetString("Show Common Edits")
            btn1.TextDown = RM.GetString("Hide Common Edits")
            .Cells(s, 0).CellType = btn1
            .Cells(s, 0).Value = My.Settings.Show_CommonEdits
            .Cells(s, 0).Locked = False
            CE_Button = s
            s = s + 1

            CE_Start = s
            .Cells(s, 0).Text = RM.GetString("DM") & " " & RM.GetString("(%)")
            .Rows(s).Tag = "DM"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Conc") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "Conc"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("CP") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "CP"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("ADIP") & " " & RM.GetString("(%CP)")
            ' Two rows each for ADIP, NDIP and lignin: the first in %CP or %NDF, the one directly
            ' below in %DM; Input_Check uses r + 1 and r - 1 to move between them.
            .Rows(s).Tag = "ADIP (%CP)"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("ADIP") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "ADIP (%DM)"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("NDIP") & " " & RM.GetString("(%CP)")
            .Rows(s).Tag = "NDIP (%CP)"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("NDIP") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "NDIP (%DM)"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("NDF") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "NDF"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Lignin") & " " & RM.GetString("(%NDF)")
            .Rows(s).Tag = "Lignin"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Lignin") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "Lignin_DM"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Ash") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "Ash"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Ether Extract") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "EE"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("TFA") & " " & RM.GetString("(%EE)")
            .Rows(s).Tag = "TFA_EE"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            ' Row 25 with the current layout.
            TFA_EE_Row1 = s
            s = s + 1
            CE_End = s - 1


            Dim btn2 As New CellType.ButtonCellType
            btn2.TwoState = True
            btn2.Text = RM.GetString("Show Min/Vit")
            btn2.TextDown = RM.GetString("Hide Min/Vit")
            .Cells(s, 0).CellType = btn2
            .Cells(s, 0).Value = My.Settings.Show_MinVit
            .Cells(s, 0).Locked = False
            MV_Button = s
            s = s + 1

            MV_Start = s
            .Cells(s, 0).Text = RM.GetString("Ca") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "Ca"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("P") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "P"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1
            MV_End = s - 1

            ' These sections currently have no rows: End is set to Start - 1 so every loop over
            ' them does nothing.
            ADD_Start = s
            ADD_End = s - 1
            AA_Start = s
            AA_End = s - 1

            Dim btn3 As New CellType.ButtonCellType
            btn3.TwoState = True
            btn3.Text = RM.GetString("Show Fatty Acids")
            btn3.TextDown = RM.GetString("Hide Fatty Acids")
            .Cells(s, 0).CellType = btn3
            .Cells(s, 0).Value = My.Settings.Show_FattyAcids
            .Cells(s, 0).Locked = False
            FA_Button = s
            s = s + 1

            FA_Start = s
            .Cells(s, 0).Text = RM.GetString("TFA") & " " & RM.GetString("(%EE)")
            .Rows(s).Tag = "TFA_EE"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            ' Row 30 with the current layout; it carries the same Tag as TFA_EE_Row1.
            TFA_EE_Row2 = s
            s = s + 1
            .Cells(s, 0).Text = RM.GetString("C12:0") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "C12_0"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("C14:0") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "C14_0"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("C16:0") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "C16_0"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("C16:1") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "C16_1"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("C18:0") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "C18_0"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("C18:1 Trans") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "C18_1_Trans"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("C18:1 Cis") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "C18_1_Cis"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("C18:2") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "C18_2"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("C18:3") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "C18_3"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Other Lipid") & " " & RM.GetString("(%TFA)")
            .Rows(s).Tag = "Other Lipid"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1
            FA_End = s - 1

            ' Further empty sections, again with End one below Start.
            RATES_Start = s
            RATES_End = s - 1
            MVBA_Start = s
            MVBA_End = s - 1


            Dim btn5 As New CellType.ButtonCellType
            btn5.TwoState = True
            btn5.Text = RM.GetString("Show Intestinal Digestibilities")
            btn5.TextDown = RM.GetString("Hide Intestinal Digestibilities")
            .Cells(s, 0).CellType = btn5
            .Cells(s, 0).Value = My.Settings.Show_IntestinalDigestibilities
            .Cells(s, 0).Locked = False
            ID_Button = s
            s = s + 1

            ID_Start = s
            .Cells(s, 0).Text = "Prt-A1 ID " & RM.GetString("(%DM)")
            .Rows(s).Tag = "Prot_A_ID"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = "Prt-A2 ID " & RM.GetString("(%DM)")
            .Rows(s).Tag = "Prot_B1_ID"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = "Prt-B1 ID " & RM.GetString("(%DM)")
            .Rows(s).Tag = "Prot_B2_ID"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1
            ID_End = s - 1

            Dim btn6 As New CellType.ButtonCellType
            btn6.TwoState = True
            btn6.Text = RM.GetString("Show Tabular Values")
            btn6.TextDown = RM.GetString("Hide Tabular")
            .Cells(s, 0).CellType = btn6
            .Cells(s, 0).Value = My.Settings.Show_TabularValues
            .Cells(s, 0).Locked = False
            TAB_Button = s
            s = s + 1

            TAB_Start = s
            .Cells(s, 0).Text = RM.GetString("Inputted TDN") & " " & RM.GetString("(%DM)")
            .Rows(s).Tag = "Inputted_TDN"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Inputted NEm") & EnergyUnitsToUse
            .Rows(s).Tag = "Inputted_NEm"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("Inputted NEg") & EnergyUnitsToUse
            .Rows(s).Tag = "Inputted_NEg"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1
            TAB_End = s - 1

            ' Another empty section with no button and no rows.
            MYCO_Start = s
            MYCO_End = s - 1

            Dim btn8 As New CellType.ButtonCellType
            btn8.TwoState = True
            btn8.Text = RM.GetString("Show Other Inputs")
            btn8.TextDown = RM.GetString("Hide Other Inputs")
            .Cells(s, 0).CellType = btn8
            .Cells(s, 0).Value = My.Settings.Show_Other
            .Cells(s, 0).Locked = False
            OTHER_Button = s
            s = s + 1

            OTHER_Start = s
            .Cells(s, 0).Text = RM.GetString("PAF") & " " & RM.GetString("(number)")
            .Rows(s).Tag = "PAF"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            .Cells(s, 0).Text = RM.GetString("CoProduct") & " (%)"
            .Rows(s).Tag = "CoProduct"
            .Cells(s, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(s, 0).CellType = tmpCT
            s = s + 1

            ' OTHER ends at row 51; the empty sections after it all start at 52, the value
            ' returned below.
            OTHER_End = s - 1
            FMI_Start = s
            FMI_End = s - 1
            OPTDEF_Start = s
            OPTDEF_End = s - 1
            DEFAMT_Start = s
            DEFAMT_End = s - 1


            ' Column 0 is locked and frozen so labels and toggle buttons stay in view when
            ' scrolling sideways.
            .Columns(0).Width = .RowHeader.Columns(0).GetPreferredWidth
            .Columns(0).Locked = True
            .FrozenColumnCount = 1

        End With

        ' Equals 52 when every row above is written: 8 fixed rows, 7 buttons and 37 data rows.
        SetUpFeedRowHeaders = s
    End Function


    ''' <summary>
    ''' Fills column 1 (current values) and column 2 (editable copy) from the same feed, then locks
    ''' column 1 and greys its text so only column 2 can be changed.
    ''' </summary>
    Public Sub SetUpFeedCols(Feed As clsFeed)

        'Set cols to values in Feed.
        SetUpFeedValuesColumn(Feed, 1)

        'Set cols to values in Feed.
        SetUpFeedValuesColumn(Feed, 2)

        'Lock col with original values
        With fpFeed.Sheets(0)
            ' The lock covers all of column 1, including the Feed Type and Purchased cells that
            ' get their own lock settings.
            .Cells(0, 1, .RowCount - 1, 1).Locked = True
            .Cells(0, 1, .RowCount - 1, 1).ForeColor = My.Settings.LockedCellForegroundColor
        End With

    End Sub

    ''' <summary>
    ''' Writes one value column in exactly the row order of SetUpFeedRowHeaders, advancing Row by
    ''' one per row and skipping a locked empty cell at each button row; values are read from the
    ''' feed into locals, then converted for display where units apply.
    ''' </summary>
    Public Sub SetUpFeedValuesColumn(Fd As clsFeed, col As Integer)
        Dim i As Integer

        ' curCP and curNDF are cached from the current values in column 1; Input_Check uses them
        ' for %CP/%DM and %NDF/%DM conversions and updates them when CP or NDF is edited.
        If col = 1 Then
            curCP = Fd.CP
            curNDF = Fd.NDF
        End If

        'Get latest values for current globally-defined feed
        Dim thFeedName As String = Fd.Name
        Dim thFeedSource As String = Fd.Source
        Dim thFeedSourceID As String = Fd.SourceID
        Dim thMill_ID As String = Fd.Mill_ID
        ' The stored price is converted for display; Input_Check converts an entered price back
        ' with RetrievePerTon.
        Dim thPrice As Single = DisplayPerTon(Fd.WorkingPrice)
        Dim thLastEditedBy As String = Fd.LastEditedBy

        Dim thLastUpdateDate As Date

        ' Column 2 shows today's date, and the feed's own LastUpdateDate is set to today as the
        ' column is filled.
        If col = 1 Then
            thLastUpdateDate = Fd.LastUpdateDate
        Else
            thLastUpdateDate = Now.Date
            Fd.LastUpdateDate = Now.Date
        End If
        Dim thPriceLastUpdateDate As Date = Fd.Price_LastUpdateDate
        Dim thFeedType As String = Fd.FeedType
        Dim thPurchased As Boolean = Fd.Purchased
        Dim thDensity As String = Fd.Density
        Dim thDM As String = Fd.DM
        Dim thConc As String = Fd.Conc
        Dim thCP As String = Fd.CP
        Dim thEE As String = Fd.EE
        Dim thADIP As String = Fd.ADIP
        ' Derived %DM value placed in the second ADIP row; for example ADIP 20 (%CP) with CP 15
        ' gives 3.
        Dim thADIP_CP As String = Fd.ADIP * (Fd.CP / 100)
        Dim thNDIP As String = Fd.NDIP
        Dim thNDIP_CP As String = Fd.NDIP * (Fd.CP / 100)
        Dim thNDF As String = Fd.NDF
        Dim thLignin As String = Fd.Lignin
        ' Derived lignin %DM for the row below lignin; for example lignin 5 (%NDF) with NDF 40
        ' gives 2.
        Dim thLignin_NDF As String = Fd.Lignin * (Fd.NDF / 100)
        Dim thAsh As String = Fd.Ash
        Dim thCa As String = Fd.Ca
        Dim thP As String = Fd.P
        Dim thTFA_EE As String = Fd.TFA_EE
        Dim thC12_0 As String = Fd.C12_0
        Dim thC14_0 As String = Fd.C14_0
        Dim thC16_0 As String = Fd.C16_0
        Dim thC16_1 As String = Fd.C16_1
        Dim thC18_0 As String = Fd.C18_0
        Dim thC18_1_Trans As String = Fd.C18_1_Trans
        Dim thC18_1_Cis As String = Fd.C18_1_Cis
        Dim thC18_2 As String = Fd.C18_2
        Dim thC18_3 As String = Fd.C18_3
        Dim thOtherLipid As String = Fd.OtherLipid
        Dim thProt_A_ID As String = Fd.Prot_A_ID
        Dim thProt_B1_ID As String = Fd.Prot_B1_ID
        Dim thProt_B2_ID As String = Fd.Prot_B2_ID
        Dim thInputted_NEg As String = Fd.Inputted_NEg
        Dim thInputted_NEm As String = Fd.Inputted_NEm
        Dim thInputted_TDN As String = Fd.Inputted_TDN
        Dim thPAF As String = Fd.PAF
        Dim thCoProduct As String = Fd.CoProduct

        Dim Row As Integer = -1

        Dim txt As New CellType.TextCellType
        Dim btn As New CellType.ButtonCellType

        Dim dt As New CellType.DateTimeCellType
        dt.DateTimeFormat = DateTimeFormat.ShortDate
        ' The date cells cannot hold a date later than the moment the dialog was built.
        dt.MaximumDate = Now

        With fpFeed.Sheets(0)
            'General section
            Row = 0
            .Cells(Row, col).CellType = txt
            .Cells(Row, col).Value = thFeedName
            .Cells(Row, col).Locked = False

            Row = Row + 1
            .Cells(Row, col).CellType = txt
            .Cells(Row, col).Value = thFeedSource
            .Cells(Row, col).Locked = False

            Row = Row + 1
            .Cells(Row, col).CellType = txt
            .Cells(Row, col).Value = thFeedSourceID
            .Cells(Row, col).Locked = False

            Row = Row + 1
            .Cells(Row, col).CellType = txt
            .Cells(Row, col).Value = thMill_ID
            .Cells(Row, col).Locked = False

            Row = Row + 1
            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = thPrice
            .Cells(Row, col).Locked = False

            Row = Row + 1
            .Cells(Row, col).CellType = txt
            .Cells(Row, col).Value = thLastEditedBy
            .Cells(Row, col).Locked = False

            Row = Row + 1
            .Cells(Row, col).CellType = dt
            .Cells(Row, col).Value = thLastUpdateDate
            .Cells(Row, col).Locked = True
            .Cells(Row, col).ForeColor = My.Settings.LockedCellForegroundColor

            Row = Row + 1
            .Cells(Row, col).CellType = dt
            .Cells(Row, col).Value = thPriceLastUpdateDate
            .Cells(Row, col).Locked = True
            .Cells(Row, col).ForeColor = My.Settings.LockedCellForegroundColor

            Row = Row + 1
            ' Column 0 of this row is the General Info toggle; value columns keep an empty locked
            ' cell there.
            .Cells(Row, col).Locked = True 'for the button to expand collapse section, skip doing anything

            Row = Row + 1
            ' Only the editable column gets the Feed Type dropdown and an unlocked Purchased cell;
            ' column 1 shows the type as plain locked text.
            If col = 2 Then
                .Cells(Row, col).CellType = cboFeedType
                ' The stored type is passed through CultureSpecificVal before display, and
                ' Input_Check reverses text entries with CultureNeutralVal.
                .Cells(Row, col).Value = CultureSpecificVal(thFeedType)
                .Cells(Row, col).Locked = False
                Row = Row + 1

                .Cells(Row, col).CellType = cboBoolean
                .Cells(Row, col).Value = thPurchased
                .Cells(Row, col).Locked = False
                Row = Row + 1
            Else
                .Cells(Row, col).CellType = txt
                .Cells(Row, col).Value = CultureSpecificVal(thFeedType)
                .Cells(Row, col).Locked = True
                Row = Row + 1

                .Cells(Row, col).CellType = cboBoolean
                .Cells(Row, col).Value = thPurchased
                .Cells(Row, col).Locked = True
                Row = Row + 1
            End If


            .Cells(Row, col).CellType = Decimal2Cell
            ' Density is converted for display by DisplayKGPerCubicMeter; the stored value is read
            ' as a string and converted with CSng first.
            .Cells(Row, col).Value = DisplayKGPerCubicMeter(CSng(thDensity))
            .Cells(Row, col).Locked = False
            Row = Row + 1

            .Cells(Row, col).Locked = True 'for the button to expand collapse section, skip doing anything

            'Common edits section
            Row = Row + 1
            ' The numeric rows set no cell lock; whether they are editable follows the column lock
            ' set at the end of this method.
            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thDM)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thConc)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thCP)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thADIP)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thADIP_CP)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thNDIP)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thNDIP_CP)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thNDF)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thLignin)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thLignin_NDF)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thAsh)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thEE)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thTFA_EE)
            Row = Row + 1

            .Cells(Row, col).Locked = True 'for the button to expand collapse section, skip doing anything

            'Min/Vit section
            Row = Row + 1
            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thCa)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thP)
            Row = Row + 1

            .Cells(Row, col).Locked = True 'for the button to expand collapse section, skip doing anything

            'Fatty acids section
            Row = Row + 1
            .Cells(Row, col).CellType = Decimal2Cell
            ' The same TFA (%EE) value fills the second TFA row in the Fatty Acids section.
            .Cells(Row, col).Value = CSng(thTFA_EE)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thC12_0)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thC14_0)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thC16_0)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thC16_1)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thC18_0)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thC18_1_Trans)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thC18_1_Cis)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thC18_2)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thC18_3)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thOtherLipid)
            Row = Row + 1

            .Cells(Row, col).Locked = True 'for the button to expand collapse section, skip doing anything

            'Intestinal digestibilities section
            Row = Row + 1
            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thProt_A_ID)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thProt_B1_ID)
            Row = Row + 1

            .Cells(Row, col).CellType = Decimal2Cell
            .Cells(Row, col).Value = CSng(thProt_B2_ID)
            Row = Row + 1

            .Cells(Row, col).Locked = True 'for the button to expand collapse section, skip doing anything

            Row = Row + 1
            .Cells(Row, col).CellType = FeedTDNCT
            .Cells(Row, col).Value = CSng(thInputted_TDN)
            Row = Row + 1

            .Cells(Row, col).CellType = FeedNECT
            ' Net energy values are converted per weight unit and then per energy unit for
            ' display; Input_Check applies the reverse conversions in the opposite order.
            .Cells(Row, col).Value = DisplayEnergy(DisplayPerWeight(CSng(thInputted_NEm)))
            Row = Row + 1

            .Cells(Row, col).CellType = FeedNECT
            .Cells(Row, col).Value = DisplayEnergy(DisplayPerWeight(CSng(thInputted_NEg)))
            Row = Row + 1

            .Cells(Row, col).Locked = True 'for the button to expand collapse section, skip doing anything

            Row = Row + 1
            .Cells(Row, col).CellType = FeedPAFCT
            .Cells(Row, col).Value = CSng(thPAF)
            Row = Row + 1

            .Cells(Row, col).CellType = FeedValAsPerCT
            .Cells(Row, col).Value = CSng(thCoProduct)
            Row = Row + 1

            ' Column 1 is locked as a whole and column 2 unlocked; SetUpFeedCols locks column 1
            ' again afterwards.
            .Columns(col).Width = .Columns(col).GetPreferredWidth
            .Columns(col).HorizontalAlignment = CellHorizontalAlignment.Center
            If col = 1 Then
                .Columns(col).Locked = True
            Else
                .Columns(col).Locked = False
            End If

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds column 3 for every row: blank for button rows and True/False rows, "--" for text
    ''' rows and non-numeric values, otherwise the percent change from column 1 to column 2, shown
    ''' red when it exceeds 10%.
    ''' </summary>
    Public Sub SetUpComparisonColumn()
        Dim val1 As Single
        Dim val2 As Single
        Dim pctDifference As Single
        Dim sval As String
        Dim i As Integer

        With fpFeed.Sheets(0)
            For i = 0 To .Rows.Count - 1
                ' A button in column 0 marks a section toggle row, which has no values to compare.
                If TypeOf .Cells(i, 0).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                    .Cells(i, 3).Text = " "
                Else
                    Dim tg As Object = .Rows(i).Tag
                    ' Rows holding names, IDs, type or dates are never compared numerically.
                    If (tg = "Feed Name" OrElse tg = "Source" OrElse tg = "Source ID" OrElse tg = "Mill_ID" OrElse tg = "Edited By" OrElse tg = "Feed Type" OrElse tg = "Last Update Date") OrElse tg = "Price Last Update Date" Then
                        'if tag is one of these, "--" is placed in .cell.text
                        .Cells(i, 3).Text = "--"
                        .Cells(i, 3).ForeColor = Color.Black
                    Else
                        sval = .Cells(i, 1).Text
                        ' True/False rows are recognised from column 1's text and left blank.
                        If sval = "True" Or sval = "False" Then
                            .Cells(i, 3).Text = " "
                            .Cells(i, 3).ForeColor = Color.Black
                        Else
                            If IsNumeric(.Cells(i, 1).Value) And IsNumeric(.Cells(i, 2).Value) Then
                                val1 = CSng(.Cells(i, 1).Value)
                                val2 = CSng(.Cells(i, 2).Value)
                                ' Computed before the zero checks; for example 20 to 22 gives 10
                                ' and shows "10%" in black, while 20 to 23 gives 15 and shows
                                ' "15%" in red.
                                pctDifference = ((val2 - val1) / val1) * 100
                                ' A zero original with a nonzero new value has no finite
                                ' percentage, so "N/A" is shown in red; both zero gives NaN, which
                                ' falls to the equal-values branch and shows "0%".
                                If val1 = 0 And Not val2 = 0 Then
                                    .Cells(i, 3).Text = RM.GetString("N/A")
                                    .Cells(i, 3).ForeColor = Color.Red
                                ElseIf Single.IsInfinity(pctDifference) Then
                                    .Cells(i, 3).Text = Format(pctDifference, "0")
                                ElseIf val1 = val2 Then
                                    .Cells(i, 3).Text = Format(0, "0") & "%"
                                Else
                                    ' Decimals grow as the change shrinks: 12.4 shows as "12%",
                                    ' 2.5 as "2.5%", and 0.75 as "0.75%".
                                    If Math.Abs(pctDifference) >= 5 Then
                                        .Cells(i, 3).Text = Format(pctDifference, "0") & "%"
                                    ElseIf Math.Abs(pctDifference) >= 1 Then
                                        .Cells(i, 3).Text = Format(pctDifference, "0.0") & "%"
                                    Else
                                        .Cells(i, 3).Text = Format(pctDifference, "0.00") & "%"
                                    End If
                                End If
                                ' NaN and values up to 10 in either direction stay black; anything
                                ' above 10, including infinity, turns red.
                                If (Math.Abs(pctDifference)) > 10 Then
                                    .Cells(i, 3).ForeColor = Color.Red
                                Else
                                    .Cells(i, 3).ForeColor = Color.Black
                                End If
                            Else
                                ' Either side is not numeric, such as a cleared cell, so no
                                ' percentage is shown.
                                .Cells(i, 3).Text = "--"
                                .Cells(i, 3).ForeColor = Color.Black
                            End If
                        End If
                    End If
                End If
            Next
            .Columns(3).Locked = True
        End With
    End Sub

    ''' <summary>
    ''' Sets each column to the larger of a header estimate and 1.2 times the column's preferred
    ''' content width, then widens the form when column 3 is still narrower than its contents need.
    ''' </summary>
    Public Sub SizeColumns()
        With FpFeed.ActiveSheet
            Dim i As Integer
            Dim maxwidth1 As Integer
            Dim maxwidth2 As Integer
            For i = 0 To .Columns.Count - 1
                .Columns(i).HorizontalAlignment = CellHorizontalAlignment.Center
                ' Long headers use a smaller factor; for example an 18-character header at font
                ' size 9 gives 1.1 * 162, about 178 pixels, while a 10-character one gives 1.3 *
                ' 90 = 117.
                If .ColumnHeader.Cells(0, i).Text.Length > 13 Then
                    maxwidth1 = 1.1 * (.ColumnHeader.Cells(0, i).Text.Length * FpFeed.Font.Size)
                Else
                    maxwidth1 = 1.3 * (.ColumnHeader.Cells(0, i).Text.Length * FpFeed.Font.Size)
                End If
                maxwidth2 = 1.2 * (.GetPreferredColumnWidth(i, True, False, False))
                If maxwidth1 > maxwidth2 Then
                    .Columns(i).Width = CSng(maxwidth1)
                Else
                    .Columns(i).Width = CSng(maxwidth2)
                End If
            Next i

            Dim wid1 As Integer
            Dim wid2 As Integer
            ExtendColumn(FpFeed, 3, 0)

            'Resize form if needed.
            wid1 = FpFeed.ActiveSheet.Columns(3).Width
            ' Column 3 needs at least its preferred width or its label length times font size; if
            ' that exceeds its actual width, the form grows by 1.5 times the shortfall, e.g. 80
            ' needed 100 gives 30 more pixels.
            wid2 = Math.Max(FpFeed.ActiveSheet.Columns(3).GetPreferredWidth, CInt(FpFeed.ActiveSheet.Columns(3).Label.Length * FpFeed.Font.Size))
            If wid2 > wid1 Then
                Dim extrawidth As Integer = wid2 - wid1
                Me.Width = Me.Width + CInt(1.5 * extrawidth)
                ExtendColumn(FpFeed, 3, 0)
            End If

            FpFeed.VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
            FpFeed.HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded
        End With

    End Sub

    ''' <summary>
    ''' Works in two passes: the first locks the toggle of any section excluded by the
    ''' Feeds_Edit_Dialog_Excluded_Sections setting and forces its show setting off; the second
    ''' shows or hides each section's rows from the show settings and sets each toggle's state to
    ''' match.
    ''' </summary>
    Public Sub ShowHideRows()
        ' The excluded-sections setting is expanded to one entry per section, indexed by the
        ' Feeds_Edit_Dialog_Excluded_Sections enum; a true entry means that section is excluded.
        Dim binary As Array = Convert_Value_To_Bit_Positions(My.Settings.Feeds_Edit_Dialog_Excluded_Sections)

        '# General Info
        If Not binary(Feeds_Edit_Dialog_Excluded_Sections.General_Info) Then
            fpFeed.Sheets(0).Cells(GI_Start - 1, 0).Locked = False
        Else
            ' Only the in-memory setting is changed here; it is written out the next time
            ' My.Settings.Save runs.
            My.Settings.Show_GeneralInfo = False
            fpFeed.Sheets(0).Cells(GI_Start - 1, 0).Locked = True
        End If

        '# Common Edits
        If Not binary(Feeds_Edit_Dialog_Excluded_Sections.Common_Edits) Then
            fpFeed.Sheets(0).Cells(CE_Start - 1, 0).Locked = False
        Else
            My.Settings.Show_CommonEdits = False
            fpFeed.Sheets(0).Cells(CE_Start - 1, 0).Locked = True
        End If

        '# Min/Vit
        If Not binary(Feeds_Edit_Dialog_Excluded_Sections.MinVit) Then
            fpFeed.Sheets(0).Cells(MV_Start - 1, 0).Locked = False
        Else
            My.Settings.Show_MinVit = False
            fpFeed.Sheets(0).Cells(MV_Start - 1, 0).Locked = True
        End If

        '# FA
        If Not binary(Feeds_Edit_Dialog_Excluded_Sections.FA) Then
            fpFeed.Sheets(0).Cells(FA_Start - 1, 0).Locked = False
        Else
            My.Settings.Show_FattyAcids = False
            fpFeed.Sheets(0).Cells(FA_Start - 1, 0).Locked = True
        End If

        '# Int Dig
        If Not binary(Feeds_Edit_Dialog_Excluded_Sections.Int_Dig) Then
            fpFeed.Sheets(0).Cells(ID_Start - 1, 0).Locked = False
        Else
            My.Settings.Show_IntestinalDigestibilities = False
            fpFeed.Sheets(0).Cells(ID_Start - 1, 0).Locked = True
        End If

        '# Tabular
        If Not binary(Feeds_Edit_Dialog_Excluded_Sections.Tabular) Then
            fpFeed.Sheets(0).Cells(TAB_Start - 1, 0).Locked = False
        Else
            My.Settings.Show_TabularValues = False
            fpFeed.Sheets(0).Cells(TAB_Start - 1, 0).Locked = True
        End If

        '# Other
        If Not binary(Feeds_Edit_Dialog_Excluded_Sections.Other) Then
            fpFeed.Sheets(0).Cells(OTHER_Start - 1, 0).Locked = False
        Else
            My.Settings.Show_Other = False
            fpFeed.Sheets(0).Cells(OTHER_Start - 1, 0).Locked = True
        End If

        '------------------------------------------------------------------------------------------------------------------------------------

        '# General Info
        If My.Settings.Show_GeneralInfo Then
            ' Setting the toggle's Value keeps its Show/Hide text in step with whether the rows
            ' are visible.
            fpFeed.Sheets(0).Cells(GI_Start - 1, 0).Value = True
            For k As Integer = GI_Start To GI_End
                fpFeed.Sheets(0).Rows(k).Visible = True
            Next
        Else
            fpFeed.Sheets(0).Cells(GI_Start - 1, 0).Value = False
            For k As Integer = GI_Start To GI_End
                fpFeed.Sheets(0).Rows(k).Visible = False
            Next
        End If

        '# Common Edits
        If My.Settings.Show_CommonEdits Then
            fpFeed.Sheets(0).Cells(CE_Start - 1, 0).Value = True
            For k As Integer = CE_Start To CE_End
                fpFeed.Sheets(0).Rows(k).Visible = True
            Next
        Else
            fpFeed.Sheets(0).Cells(CE_Start - 1, 0).Value = False
            For k As Integer = CE_Start To CE_End
                fpFeed.Sheets(0).Rows(k).Visible = False
            Next
        End If

        '# Min/Vit
        If My.Settings.Show_MinVit Then
            fpFeed.Sheets(0).Cells(MV_Start - 1, 0).Value = True
            For k As Integer = MV_Start To MV_End
                fpFeed.Sheets(0).Rows(k).Visible = True
            Next
        Else
            fpFeed.Sheets(0).Cells(MV_Start - 1, 0).Value = False
            For k As Integer = MV_Start To MV_End
                fpFeed.Sheets(0).Rows(k).Visible = False
            Next
        End If

        '# FA
        If My.Settings.Show_FattyAcids Then
            fpFeed.Sheets(0).Cells(FA_Start - 1, 0).Value = True
            For k As Integer = FA_Start To FA_End
                fpFeed.Sheets(0).Rows(k).Visible = True
            Next
        Else
            fpFeed.Sheets(0).Cells(FA_Start - 1, 0).Value = False
            For k As Integer = FA_Start To FA_End
                fpFeed.Sheets(0).Rows(k).Visible = False
            Next
        End If

        '# Int Dig
        If My.Settings.Show_IntestinalDigestibilities Then
            fpFeed.Sheets(0).Cells(ID_Start - 1, 0).Value = True
            For k As Integer = ID_Start To ID_End
                fpFeed.Sheets(0).Rows(k).Visible = True
            Next
        Else
            fpFeed.Sheets(0).Cells(ID_Start - 1, 0).Value = False
            For k As Integer = ID_Start To ID_End
                fpFeed.Sheets(0).Rows(k).Visible = False
            Next
        End If

        '# Tabular
        If My.Settings.Show_TabularValues Then
            fpFeed.Sheets(0).Cells(TAB_Start - 1, 0).Value = True
            For k As Integer = TAB_Start To TAB_End
                fpFeed.Sheets(0).Rows(k).Visible = True
            Next
        Else
            fpFeed.Sheets(0).Cells(TAB_Start - 1, 0).Value = False
            For k As Integer = TAB_Start To TAB_End
                fpFeed.Sheets(0).Rows(k).Visible = False
            Next
        End If


        '# Other
        If My.Settings.Show_Other Then
            fpFeed.Sheets(0).Cells(OTHER_Start - 1, 0).Value = True
            For k As Integer = OTHER_Start To OTHER_End
                fpFeed.Sheets(0).Rows(k).Visible = True
            Next
        Else
            fpFeed.Sheets(0).Cells(OTHER_Start - 1, 0).Value = False
            For k As Integer = OTHER_Start To OTHER_End
                fpFeed.Sheets(0).Rows(k).Visible = False
            Next
        End If

    End Sub

    ''' <summary>
    ''' Finds the Inputted_NEg and Inputted_NEm rows by Tag (row 0 if absent), rewrites their labels
    ''' for the current mass and energy units, then refreshes their values in each column until
    ''' GetFeedID returns an empty ID.
    ''' </summary>
    Public Sub ChangeUnits()
        Dim r As Integer
        Dim c As Integer

        Dim e1 As String
        Dim e2 As String
        Dim bw As String
        Dim pr As String
        Dim FeedID As String

        Dim NEg As Integer = 0
        Dim NEm As Integer = 0

        With fpFeed.Sheets(0)
            For r = 0 To .Rows.Count - 1
                Select Case .Rows(r).Tag
                    Case "Inputted_NEg"
                        NEg = r
                    Case "Inputted_NEm"
                        NEm = r
                End Select
            Next
        End With

        With fpFeed.Sheets(0)
            If My.Settings.Metric Then
                If My.Settings.EnergyUnits = "Mcal" Then
                    .Cells(NEg, 0).Value = RM.GetString("Inputted NEg") & " (" & RM.GetString("Mcal/kg") & ")"
                Else
                    .Cells(NEg, 0).Value = RM.GetString("Inputted NEg") & " (" & RM.GetString("MJ/kg") & ")"
                End If

                If My.Settings.EnergyUnits = "Mcal" Then
                    .Cells(NEm, 0).Value = RM.GetString("Inputted NEm") & " (" & RM.GetString("Mcal/kg") & ")"
                Else
                    .Cells(NEm, 0).Value = RM.GetString("Inputted NEm") & " (" & RM.GetString("MJ/kg") & ")"
                End If
            Else
                If My.Settings.EnergyUnits = "Mcal" Then
                    .Cells(NEg, 0).Value = RM.GetString("Inputted NEg") & " (" & RM.GetString("Mcal/lb") & ")"
                Else
                    .Cells(NEg, 0).Value = RM.GetString("Inputted NEg") & " (" & RM.GetString("MJ/lb") & ")"
                End If

                If My.Settings.EnergyUnits = "Mcal" Then
                    .Cells(NEm, 0).Value = RM.GetString("Inputted NEm") & " (" & RM.GetString("Mcal/lb") & ")"
                Else
                    .Cells(NEm, 0).Value = RM.GetString("Inputted NEm") & " (" & RM.GetString("MJ/lb") & ")"
                End If
            End If


            ' Rows 0 to 3 of each column hold name, source, source ID and mill ID, which are
            ' passed to GetFeedID to identify the column's feed.
            For c = 1 To .Columns.Count - 1
                e1 = .Cells(0, c).Value
                e2 = .Cells(1, c).Value
                bw = .Cells(2, c).Value
                pr = .Cells(3, c).Value
                FeedID = GetFeedID(e1, e2, bw, pr)
                ' An empty ID stops the loop, so later columns are left unchanged.
                If FeedID = "" Then Exit For   'This marks last col.

                ' The edited feed's stored net energy values are converted for display and written
                ' into the processed column.
                .Cells(NEg, c).Value = DisplayEnergy(DisplayPerWeight(Fd.Inputted_NEg))
                .Cells(NEm, c).Value = DisplayEnergy(DisplayPerWeight(Fd.Inputted_NEm))

            Next
        End With


    End Sub

    ''' <summary>
    ''' Toggles the notes area between heights 0 and 175, flips the button text and saves the choice
    ''' so the next dialog opens the same way.
    ''' </summary>
    Private Sub btnNotes_Click(sender As System.Object, e As System.EventArgs) Handles btnNotes.Click
        If ShowFeedNotes = False Then
            ShowFeedNotes = True
            tlpPanel.RowStyles.Item(5).Height = 175
            btnNotes.Text = RM.GetString("HIDE NOTES")
            My.Settings.Edit_Feeds_Dialog_Show_Notes = True
        Else
            ShowFeedNotes = False
            tlpPanel.RowStyles.Item(5).Height = 0
            btnNotes.Text = RM.GetString("SHOW NOTES")
            My.Settings.Edit_Feeds_Dialog_Show_Notes = False
        End If
        My.Settings.Save()

        ExtendColumn(fpFeed, 3, 0)

    End Sub

    ''' <summary>
    ''' Handles a click on a section toggle: the button's new Value becomes the section's show
    ''' setting, its rows are shown or hidden, and the setting is saved; clicks on any other row
    ''' change nothing but still save settings.
    ''' </summary>
    Private Sub fpFeed_ButtonClicked(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles fpFeed.ButtonClicked
        Dim chked As Boolean
        ' Read after the click, so it holds the toggled state, True meaning the section is now
        ' shown.
        chked = fpFeed.Sheets(0).Cells(e.Row, e.Column).Value

        Dim r As Integer = e.Row
        Dim c As Integer = e.Column
        Dim showit As Boolean = True


        ' Hiding and showing rows must not run the edit validation in fpFeed_EditModeOff.
        noEditing = True

        Select Case e.Row
            Case GI_Button
                My.Settings.Show_GeneralInfo = chked
                For i As Integer = GI_Start To GI_End
                    fpFeed.Sheets(0).Rows(i).Visible = chked
                Next

            Case CE_Button
                My.Settings.Show_CommonEdits = chked
                For i As Integer = CE_Start To CE_End
                    fpFeed.Sheets(0).Rows(i).Visible = chked
                Next

            Case MV_Button
                My.Settings.Show_MinVit = chked
                For i As Integer = MV_Start To MV_End
                    fpFeed.Sheets(0).Rows(i).Visible = chked
                Next

            Case FA_Button
                My.Settings.Show_FattyAcids = chked
                For i As Integer = FA_Start To FA_End
                    fpFeed.Sheets(0).Rows(i).Visible = chked
                Next

            Case ID_Button
                My.Settings.Show_IntestinalDigestibilities = chked
                For i As Integer = ID_Start To ID_End
                    fpFeed.Sheets(0).Rows(i).Visible = chked
                Next

            Case TAB_Button
                My.Settings.Show_TabularValues = chked
                For i As Integer = TAB_Start To TAB_End
                    fpFeed.Sheets(0).Rows(i).Visible = chked
                Next

            Case OTHER_Button
                My.Settings.Show_Other = chked
                For i As Integer = OTHER_Start To OTHER_End
                    fpFeed.Sheets(0).Rows(i).Visible = chked
                Next

        End Select

        My.Settings.Save()
        noEditing = False

    End Sub

    ''' <summary>
    ''' For numeric rows in the editable column, clears a non-numeric entry when clicked so the user
    ''' starts from an empty cell; text, date, type and price rows are left alone.
    ''' </summary>
    Private Sub fpFeed_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles fpFeed.CellClick
        Dim r As Integer = e.Row
        Dim c As Integer = e.Column

        Dim tmsg As String = fpFeed.Sheets(0).Rows(r).Tag

        Select Case tmsg
            Case "Feed Name", "Source", "Source ID", "Mill_ID", "Feed Type", "Edited By", "Purchased", "Working Price", "Last Update Date", "Price Last Update Date"

            Case Else
                If c = 2 Then
                    If Not IsNumeric(fpFeed.Sheets(0).Cells(r, c).Value) Then
                        fpFeed.Sheets(0).Cells(r, c).Text = ""
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Saves the cell's value before editing so fpFeed_EditModeOff can restore it and Input_Check
    ''' can tell whether it changed.
    ''' </summary>
    Private Sub fpFeed_EditModeOn(ByVal sender As Object, ByVal e As EventArgs) Handles fpFeed.EditModeOn
        Dim r As Integer = fpFeed.ActiveSheet.ActiveCell.Row.Index
        Dim c As Integer = fpFeed.ActiveSheet.ActiveCell.Column.Index

        Feeds_holdVal = fpFeed.ActiveSheet.ActiveCell.Value
    End Sub

    ''' <summary>
    ''' Runs Input_Check on the finished edit: "OK" keeps the value, "EXIT" and "CANCEL" quietly
    ''' restore the saved value, and any other result is an error message shown after restoring; the
    ''' Difference column and widths are then recalculated.
    ''' </summary>
    Private Sub fpFeed_EditModeOff(ByVal sender As Object, ByVal e As EventArgs) Handles fpFeed.EditModeOff
        Dim r As Integer = fpFeed.ActiveSheet.ActiveCell.Row.Index
        Dim c As Integer = fpFeed.ActiveSheet.ActiveCell.Column.Index

        ' Code-driven cell changes set noEditing so they skip validation entirely.
        If noEditing Then Exit Sub

        Dim RetVal As String = "OK"

        ' Edits finishing while another screen is current are not validated; only the saved value
        ' is cleared.
        If Not curScreen = "Edit Feed" Then
            Feeds_holdVal = Nothing
            Exit Sub
        End If

        RetVal = Input_Check(fpFeed.ActiveSheet.ActiveCell)

        If RetVal = "OK" Then 'Do nothing
        ElseIf RetVal = "EXIT" Or RetVal = "CANCEL" Then
            fpFeed.ActiveSheet.ActiveCell.Value = Feeds_holdVal
        Else
            fpFeed.ActiveSheet.ActiveCell.Value = Feeds_holdVal
            MsgBox(RetVal, MsgBoxStyle.Information, RM.GetString("Invalid Entry"))
        End If

        Feeds_holdVal = Nothing

        SetUpComparisonColumn()    ' Updated formatting of Difference column.
        SizeColumns()
    End Sub


    ''' <summary>
    ''' Validates one edited cell and applies it. Returns "OK" to keep it, "EXIT" or "CANCEL" to
    ''' restore silently, or an exception message to show. Rows are handled by their Tag; paired
    ''' rows (%CP/%DM, %NDF/%DM, the two TFA rows) are rewritten to stay consistent. The value is
    ''' then passed to Fd under the row's Tag, remapped to the %CP or %NDF row when a %DM row was
    ''' edited.
    ''' </summary>
    Public Function Input_Check(ByVal FFCell As Cell) As String

        'The above two fpSpread events can handle many input deficienies by
        ' storing the original value and restoring it when appropriate. But some inputted values
        ' represent choices made in other cells or call for special attention.

        Dim r As Integer = FFCell.Row.Index
        Dim c As Integer = FFCell.Column.Index

        ' Rows 0 to 3 of column 1 hold the original name, source, source ID and mill ID, used
        ' below to detect real changes to the identifying fields.
        Dim FeedName As String = fpFeed.ActiveSheet.Cells(0, 1).Value
        Dim Source As String = fpFeed.ActiveSheet.Cells(1, 1).Value
        Dim Prod As String = fpFeed.ActiveSheet.Cells(2, 1).Value
        Dim Store As String = fpFeed.ActiveSheet.Cells(3, 1).Value
        Dim rowLabel As String = fpFeed.ActiveSheet.Rows(r).Tag
        Dim v As Object = fpFeed.ActiveSheet.Cells(r, c).Value
        Dim mult As Single = 1
        Dim holdVal As Object = Feeds_holdVal

        ' Cells filled during SetUpFeedSpread are accepted without any further checks.
        If SettingUp Then
            Input_Check = "OK"
            Exit Function
        End If

        ' Column 0 holds labels and toggles, so an edit there is undone without a message.
        If c = 0 Then Return "EXIT"  'Exit this sub w/o error msg.

        ' An emptied cell is treated as an abandoned edit and gets its old value back.
        If v Is Nothing Or Trim(v) = "" Then
            Return "EXIT"  'Exit this sub w/o error msg.
        End If

        ' Re-entering the same number, for example 12 over 12.0, changes nothing and does not mark
        ' the feed as edited.
        If IsNumeric(v) And IsNumeric(Feeds_holdVal) Then
            If CSng(v) = CSng(Feeds_holdVal) Then
                Input_Check = "OK"
                Exit Function
            End If
        End If

        ' Negative numbers are rejected without a message and the old value restored.
        If IsNumeric(v) Then If CSng(v) < 0 Then Return "CANCEL"

        ' Text entries such as the feed type are converted back from their displayed form, both
        ' new and old, so the change test below compares like with like.
        If Not IsNumeric(v) Then
            v = CultureNeutralVal(v)
            holdVal = CultureNeutralVal(holdVal)
        End If


        Select Case rowLabel
            ' The name must pass IsValidFeedName; a valid name goes straight into Fd.Name, which
            ' is why the Edit_Feed_Value call below skips this row.
            Case "Feed Name"
                Dim msg As String = ""
                If Not IsValidFeedName(CStr(v), False) Then
                    msg = RM.GetString("InvalidCharactersUsed") & vbCrLf & vbCrLf & RM.GetString("Please select another.")
                    MsgBox(msg, MsgBoxStyle.Information, RM.GetString("Invalid Feed Name"))
                    Return "CANCEL"
                End If

                Feed_Renamed = True
                ProFeedID_Changed = True
                newName = Trim(CStr(v))
                Fd.Name = newName
                Application.DoEvents()

            Case "Source"
                ' Compared against the original in column 1, ignoring surrounding spaces; a real
                ' change makes OK also update recipe references.
                If Trim(v) <> Trim(Source) Then ProFeedID_Changed = True
            Case "Source ID"
                If Trim(v) <> Trim(Prod) Then ProFeedID_Changed = True
            Case "Mill_ID"
                If Trim(v) <> Trim(Store) Then ProFeedID_Changed = True

            Case "Working Price"
                ' The entered per-ton price is converted back to the stored unit before being kept
                ' and passed to Fd.
                v = RetrievePerTon(CSng(v))
                Feed_Price_Changed = True
                newPrice = CSng(v)
                With fpFeed.ActiveSheet
                    For i As Integer = 0 To .Rows.Count - 1
                        ' A price change stamps today into the Price Last Update Date cell of
                        ' column 2.
                        If .Rows(i).Tag = "Price Last Update Date" Then
                            .Cells(i, 2).Value = Now.Date
                            Exit For
                        End If
                    Next
                End With

            ' A new CP recalculates the %DM rows of ADIP and NDIP in the edited column from their
            ' %CP values; for example CP 18 with ADIP 20 (%CP) writes 3.6.
            Case "CP"
                curCP = CSng(v)
                Dim thisCP As Single = CSng(v)
                Dim PercentADIPofCP As Single = -1
                Dim PercentNDIPofCP As Single = -1
                Dim PercentRUPofCP As Single = -1
                With fpFeed.ActiveSheet
                    For i As Integer = 0 To .Rows.Count - 1
                        If .Rows(i).Tag = "ADIP (%CP)" Then
                            PercentADIPofCP = CSng(.Cells(i, c).Value)
                        End If
                        If .Rows(i).Tag = "NDIP (%CP)" Then
                            PercentNDIPofCP = CSng(.Cells(i, c).Value)
                        End If
                        If .Rows(i).Tag = "RUP" Then
                            PercentRUPofCP = CSng(.Cells(i, c).Value)
                        End If
                        If .Rows(i).Tag = "RUP" Then
                            PercentRUPofCP = CSng(.Cells(i, c).Value)
                        End If
                        ' The search stops early only once ADIP, NDIP and RUP values have all been
                        ' found; otherwise every row is scanned.
                        If PercentADIPofCP >= 0 And PercentNDIPofCP >= 0 And PercentRUPofCP >= 0 Then Exit For
                    Next
                End With
                ' Rows whose Tag is not present are simply never written; the loop ends after five
                ' matches or at the last row.
                Dim matchCnt As Integer = 0
                With fpFeed.ActiveSheet
                    For i As Integer = 0 To .Rows.Count - 1
                        If .Rows(i).Tag = "ADIP (%DM)" Then
                            .Cells(i, c).Value = PercentADIPofCP * (thisCP / 100)
                            matchCnt = matchCnt + 1
                        End If
                        If .Rows(i).Tag = "NDIP (%DM)" Then
                            .Cells(i, c).Value = PercentNDIPofCP * (thisCP / 100)
                            matchCnt = matchCnt + 1
                        End If
                        If .Rows(i).Tag = "RDP" Then
                            .Cells(i, c).Value = thisCP - PercentRUPofCP
                            matchCnt = matchCnt + 1
                        End If
                        If .Rows(i).Tag = "RUP_CP" Then
                            .Cells(i, c).Value = PercentRUPofCP / (thisCP / 100)
                            matchCnt = matchCnt + 1
                        End If
                        If .Rows(i).Tag = "RDP_CP" Then
                            .Cells(i, c).Value = 100 - (PercentRUPofCP / (thisCP / 100))
                            matchCnt = matchCnt + 1
                        End If
                        If matchCnt = 5 Then Exit For
                    Next
                End With

            ' A new NDF recalculates lignin %DM from lignin %NDF; for example NDF 50 with lignin 5
            ' writes 2.5 into the row tagged "Lignin_DM".
            Case "NDF"
                curNDF = CSng(v)
                Dim thisNDF As Single = CSng(v)
                Dim PercentLignin As Single = -1
                With fpFeed.ActiveSheet
                    For i As Integer = 0 To .Rows.Count - 1
                        If .Rows(i).Tag = "Lignin" Then
                            PercentLignin = CSng(.Cells(i, c).Value)
                            Exit For
                        End If
                    Next
                End With
                With fpFeed.ActiveSheet
                    For i As Integer = 0 To .Rows.Count - 1
                        If .Rows(i).Tag = "Lignin_DM" Then
                            .Cells(i, c).Value = PercentLignin * (thisNDF / 100)
                            Exit For
                        End If
                    Next
                End With

            ' The %DM row sits directly below, so r + 1 receives the converted value; ADIP 25
            ' (%CP) with curCP 16 writes 4.
            Case "ADIP (%CP)"
                r = r + 1
                Dim newv As Single = CSng(v) * (curCP / 100)
                fpFeed.ActiveSheet.Cells(r, c).Value = newv

            ' A %DM entry is converted back to %CP, written into the row above, and rowLabel is
            ' switched so Fd receives the %CP value; 4 (%DM) with curCP 16 becomes 25.
            Case "ADIP (%DM)"
                r = r - 1
                rowLabel = "ADIP (%CP)"
                v = CSng(v) / (curCP / 100)
                mult = curCP
                fpFeed.ActiveSheet.Cells(r, c).Value = v

            Case "NDIP (%CP)"
                r = r + 1
                Dim newv As Single = CSng(v) * (curCP / 100)
                fpFeed.ActiveSheet.Cells(r, c).Value = newv

            Case "NDIP (%DM)"
                r = r - 1
                rowLabel = "NDIP (%CP)"
                v = CSng(v) / (curCP / 100)
                mult = curCP
                fpFeed.ActiveSheet.Cells(r, c).Value = v

            Case "Lignin"
                r = r + 1
                Dim newv As Single = CSng(v) * (curNDF / 100)
                fpFeed.ActiveSheet.Cells(r, c).Value = newv

            ' Same conversion for lignin against curNDF; the held value is converted too so the
            ' change test compares both in %NDF.
            Case "Lignin_DM"
                r = r - 1
                rowLabel = "Lignin"
                v = CSng(v) / (curNDF / 100)
                holdVal = CSng(holdVal) / (curNDF / 100)
                mult = curNDF
                fpFeed.ActiveSheet.Cells(r, c).Value = v

            Case "TFA_EE"
                ' Whichever TFA row was edited, the other one receives the same value.
                If r = TFA_EE_Row1 Then
                    fpFeed.ActiveSheet.Cells(TFA_EE_Row2, c).Value = v
                Else
                    fpFeed.ActiveSheet.Cells(TFA_EE_Row1, c).Value = v
                End If

            Case "Inputted_NEg"
                ' Net energy is converted from display units back to stored units in the reverse
                ' order of SetUpFeedValuesColumn.
                v = RetrieveEnergy(RetrievePerWeight(CSng(v)))
            Case "Inputted_NEm"
                v = RetrieveEnergy(RetrievePerWeight(CSng(v)))
        End Select

        'Flag feed as edited and update the Last Update Date cell.
        If rowLabel <> "Working Price" And v <> holdVal Then
            If Not Feed_Edited Then
                Feed_Edited = True
                'Update Last Update Date Spreadsheet Cell.
                With fpFeed.ActiveSheet
                    For i As Integer = 0 To .Rows.Count - 1
                        If .Rows(i).Tag = "Last Update Date" Then
                            .Cells(i, 2).Value = Now.Date
                            Exit For
                        End If
                    Next
                End With
            End If
        End If

        'Apply the edited value to the feed.
        If rowLabel <> "Feed Name" Then

            Try
                ' The row's Tag names the feed value to change; if Fd throws, its message is
                ' returned and fpFeed_EditModeOff shows it and restores the old value.
                Fd.Edit_Feed_Value(rowLabel, v, "", #1/1/1900#)
                EditsMade = True
            Catch ex As Exception
                Return ex.Message
            End Try

            Application.DoEvents()

        End If

        Input_Check = "OK"

    End Function

    ''' <summary>
    ''' Writes CP + EE, rounded to two decimals, into column 2 of the row tagged "Mass Check" if one
    ''' exists, red unless exactly 100; for example CP 18.25 and EE 4.1 give 22.35 in red.
    ''' </summary>
    Public Sub ComputeMassCheck()
        Dim MassCheck As String
        Dim holdMC As Integer = -1

        Dim holdSF As Integer = -1
        Dim SolubleFiber As String

        With Fd
            MassCheck = Format(.CP + .EE, "0.00")
            SolubleFiber = ""
        End With

        With fpFeed.Sheets(0)
            For r As Integer = 0 To .Rows.Count - 1
                If .Rows(r).Tag = "Mass Check" Then holdMC = r
                If .Rows(r).Tag = "Soluble Fiber" Then holdSF = r
                If holdMC >= 0 And holdSF >= 0 Then Exit For
            Next
            If holdMC >= 0 Then
                .Cells(holdMC, 2).CellType = Decimal2Cell
                .Cells(holdMC, 2).Value = CSng(MassCheck)
                If CSng(MassCheck) <> 100 Then
                    .Cells(holdMC, 2).ForeColor = Color.Red
                Else
                    .Cells(holdMC, 2).ForeColor = Color.Black
                End If
            End If
            If holdSF >= 0 Then
                .Cells(holdSF, 2).CellType = Decimal2Cell
                .Cells(holdSF, 2).Value = CSng(SolubleFiber)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the trimmed notes into Fd, stamps the edit and price dates when those flags are set,
    ''' and saves the feed only if something changed; other open forms are then marked for reload.
    ''' Any exception is shown and the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            Dim NotesChanged As Boolean = False

            Dim holdNotes As String = Fd.Notes
            Fd.Notes = Trim(txtNotes.Text)
            If holdNotes <> Trim(txtNotes.Text) Then NotesChanged = True

            ' The stored timestamps use the full current time, unlike the date-only values shown
            ' in the sheet.
            If Feed_Edited Then Fd.LastUpdateDate = Now()
            If Feed_Price_Changed Then Fd.Price_LastUpdateDate = Now()


            'Update Feed in flex (global variable), Feed and FA tables, and Notes in database.
            If NotesChanged Or EditsMade Or Feed_Edited Or Feed_Price_Changed Then
                ' Recipe references are updated only after the feed itself has been saved.
                DBUpdateFeed(Fd, Fd.FeedID)
                If ProFeedID_Changed Then
                    'Update ProFeedID's in RecipeFeeds table in DB if feed Source, Source ID, Mill_ID or ProFeedID modified.
                    Call DBUpdateProFeedIDInRecipeFeeds(Fd)
                End If

                SetRelatedFormsRefreshStatus()

            End If

            ' Cleared so FormClosing does not ask about discarding changes that were just saved.
            EditsMade = False

            Me.Close()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Raises each open related form's RefreshWht to at least ReLoad, never lowering a higher
    ''' pending value; forms that are Nothing are skipped, and the day-steps form is included only
    ''' in Projection mode.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus()
        Dim rw As RefreshWhat

        'Recipes
        rw = RefreshWhat.ReLoad
        If Not IsNothing(FormRecipe) Then If CInt(rw) > FormRecipe.RefreshWht Then FormRecipe.RefreshWht = CInt(rw)

        'Feeds
        rw = RefreshWhat.ReLoad
        If Not IsNothing(FormFeeds) Then If CInt(rw) > FormFeeds.RefreshWht Then FormFeeds.RefreshWht = CInt(rw)

        'Feed Pricing
        rw = RefreshWhat.ReLoad
        If Not IsNothing(FormFeedPricing) Then If CInt(rw) > FormFeedPricing.RefreshWht Then FormFeedPricing.RefreshWht = CInt(rw)

        'Cattle Groups
        rw = RefreshWhat.ReLoad
        If Not IsNothing(FormCattleGroups) Then If CInt(rw) > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = CInt(rw)

        'Simulation
        rw = RefreshWhat.ReLoad
        If Not IsNothing(FormSimulation) Then If CInt(rw) > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = CInt(rw)

        If My.Settings.ProgramMode = "Projection" Then
            'Day Steps
            rw = RefreshWhat.ReLoad
            If Not IsNothing(FormDaySteps) Then If CInt(rw) > FormDaySteps.RefreshWht Then FormDaySteps.RefreshWht = CInt(rw)
        End If

    End Sub

    '---------------------------- Begin General Document Preparation Procedures ----------------------------------------

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' Prints the grid in portrait orientation as it is currently shown.
        PrintFPSpread(fpFeed, True, FarPoint.Win.Spread.PrintOrientation.Portrait)
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Cleared so closing does not prompt; Fd's changes are never passed to DBUpdateFeed on
        ' this path.
        EditsMade = False
        Me.Close()
    End Sub

    Private Sub frmEditFeed_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged
        ExtendColumn(fpFeed, 3, 0)
    End Sub

    ''' <summary>
    ''' With unsaved edits the user must confirm leaving; Cancel is the default button, and choosing
    ''' it cancels the close. Size, location and state are saved even when the close is cancelled.
    ''' </summary>
    Private Sub frmEditFeed_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If EditsMade Then
            Dim msg As String = RM.GetString("If you exit this screen now, the changes you have made to this feed will be discarded.") & "  " & RM.GetString("Do you want to continue?") &
                vbCrLf & vbCrLf & RM.GetString("Select 'OK' to discard changes, or 'Cancel' to return.")

            Dim msgResult As MsgBoxResult = MsgBox(msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, RM.GetString("Exit Without Accepting Changes?"))
            If msgResult = MsgBoxResult.Cancel Then e.Cancel = True
        End If

        SaveFormSizeLocState()
    End Sub

    Private Sub frmEditFeed_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The global reference is dropped so a new dialog is built from the current feed next
            ' time.
            FormEditFeed = Nothing  'Necessary so form will re-initialize next time it is loaded.
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmEditFeed_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        FormShown = True
    End Sub

    ''' <summary>
    ''' Disable maximize and manage form size by code.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmEditFeed_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Maximize is overridden once the form is shown: it returns to normal, moves to the
        ' top-left corner and takes the size from MaxSize.
        If FormShown Then
            Me.SuspendLayout()

            If Me.WindowState = FormWindowState.Maximized Then
                Me.WindowState = FormWindowState.Normal
                Me.Location = New Point(0, 0)
                Me.Size = MaxSize()
            End If
            Me.ResumeLayout(True)
        End If
    End Sub

    ''' <summary>
    ''' Set form position and size based on settings.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupFormSizeLocState()
        SetupFormSize()
        SetupFormLocation()
        SetupFormState()
    End Sub

    Private Sub SetupFormSize()
        ' A saved size below 200 pixels in either direction is treated as invalid and replaced by
        ' the defaults, which are saved at once.
        If My.Settings.frmEditFeedSize.Height < 200 Or My.Settings.frmEditFeedSize.Width < 200 Then
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmEditFeedSize = Me.Size
            My.Settings.Save()
        Else
            Me.Height = My.Settings.frmEditFeedSize.Height
            Me.Width = My.Settings.frmEditFeedSize.Width
        End If
    End Sub

    Private Sub SetupFormLocation()
        Dim m As Boolean = False

        ' Restores the saved location, pulling a negative left or top edge back to 0 and saving
        ' the corrected location.
        Me.Location = My.Settings.frmEditFeedLocation

        If Me.Left < 0 Then Me.Left = 0 : m = True
        If Me.Top < 0 Then Me.Top = 0 : m = True

        If m Then
            My.Settings.frmEditFeedLocation = Me.Location
            My.Settings.Save()
        End If

    End Sub

    Private Sub SetupFormState()
        ' A saved minimized state reopens as normal; a saved maximized state reopens at the
        ' top-left corner at default size, also as normal.
        If My.Settings.frmEditFeedState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        ElseIf My.Settings.frmEditFeedState = FormWindowState.Maximized Then
            Me.Left = 0
            Me.Top = 0
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmEditFeedSize = Me.Size

            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub SaveFormSizeLocState()
        SaveFormSize()
        SaveFormLocation()
        SaveFormState()
    End Sub

    Private Sub SaveFormSize()
        ' A zero width or height is replaced with the defaults before saving, so a bad size is
        ' never stored.
        If Me.Size.Height = 0 Or Me.Size.Width = 0 Then
            Me.SuspendLayout()
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmEditFeedSize = Me.Size
        Else
            My.Settings.frmEditFeedSize = Me.Size
        End If
        My.Settings.Save()
    End Sub

    Private Sub SaveFormLocation()
        My.Settings.frmEditFeedLocation = Me.Location
        My.Settings.Save()
    End Sub

    Private Sub SaveFormState()
        ' Minimized is stored as Normal so the dialog never reopens minimized.
        If Me.WindowState = FormWindowState.Minimized Then
            My.Settings.frmEditFeedState = FormWindowState.Normal
        Else
            My.Settings.frmEditFeedState = Me.WindowState
        End If
        My.Settings.Save()
    End Sub
    '---------------------------- End General Document Preparation Procedures ----------------------------------------
    Private Sub frmEditFeed_Closed(sender As Object, e As System.EventArgs) Handles Me.Closed
        ' Also clears the global reference when the form closes, like the FormClosed handler.
        FormEditFeed = Nothing  'Necessary so form will re-initialize next time it is loaded.
    End Sub

End Class
