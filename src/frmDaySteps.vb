' Shows a read-only, day-by-day grid for one cattle group in a FarPoint Spread sheet. Each column
' is one day step plus a closing Final column, and each of 29 fixed rows is one quantity. LoadForm
' runs the steps in order: LoadCattleGroups picks CurrentCG, GenerateDaySteps builds an accounting
' or projection day-steps object from My.Settings.ProgramMode and sets MaxColCount, SetupFpSpread
' lays out rows and cell types, and ReDrawForm erases and refills the cells. The group combo, step
' and date locators, decimal-place control and adjustment checkboxes rebuild or navigate the grid.
' The flags FormShown, FormIsClosing, FormIsReLoading and SelectorCombosBeingUpdated keep handlers
' from reacting to changes the form makes itself, and window size, location and state are kept in
' My.Settings.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports JALNENEX.Feedlot.AppearanceFunctions
Imports JALNENEX.Feedlot.mod_Main
Imports JALNENEX.Feedlot.Formatting
''' <summary>
''' Other forms signal changes through RefreshWht, which this form reads when it is entered or
''' activated, and frmDaySteps_Closed clears the module-level FormDaySteps reference when the window
''' goes away.
''' </summary>
Public Class frmDaySteps
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Only the designer setup runs here; settings, groups and grid contents are loaded later by
    ''' the Load event through LoadForm.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    ''' <summary>
    ''' Set in the Shown event, so while LoadForm fills the combo and checkboxes during the first
    ''' load, their change handlers do nothing.
    ''' </summary>
    Private FormShown As Boolean = False            'allows changes to events after form is shown   
    ''' <summary>
    ''' Set by the Closing event and by LoadCattleGroups when no cattle group exists; the Shown
    ''' handler then closes the form, and the validating handlers skip their work.
    ''' </summary>
    Private FormIsClosing As Boolean = False        'Skip events when closing form
    Private FormIsReLoading As Boolean = False      'Skip events when loading or re-loading form
    Private CattleGroupBeingRenamed As Boolean = False  'For Cell Validation upon End of Edit.
    ''' <summary>
    ''' Raised by PopulateCattleGroupCombo around the DataSource rebind, so
    ''' comboCattleGroup_SelectedIndexChanged does not regenerate the grid for a selection the form
    ''' sets itself.
    ''' </summary>
    Private SelectorCombosBeingUpdated As Boolean = False   'Combo Changes due to Re-Load Events causing Handler Events

    Private CattleGroupsCount As Integer            'For Cell Validation. See if number of Groups changes.
    Private EconTemplatesCount As Integer           'For Cell Validation. See if number of Econ Templates changes.
    Private EnvTemplatesCount As Integer            'For Cell Validation. See if number of Env Templates changes.
    Private PreviousPeriodsCount As Integer = 0     'For Cell Validation. See if number of Periods changes.
    Private CurrentPeriodsCount As Integer = 0      'For Cell Validation. See if number of Periods changes.
    Private PreviousCGName As String = ""           'For Cell Validation. See if the Cattle Group Name changed.
    Private PreviousCGCol As Integer = -1           'For Event Handling. Detect if Cattle Group Selection changed.
    Private PreviousEconCol As Integer = -1         'For Event Handling. Detect if Econ Selection changed.
    Private PreviousCG As New clsCattleGroup("Empty Group", DefaultDate)    'To keep track of ProgramModel variables.
    Private PreviousEconName As String = ""
    ''' <summary>
    ''' The group whose day steps are shown. LoadCattleGroups and the combo handler replace it, the
    ''' checkbox handlers write its adjustment flags, and export and the date locator read its name
    ''' and first period. The placeholder stays in use only when no group could be picked.
    ''' </summary>
    Private CurrentCG As New clsCattleGroup("Empty Cattle Group", DefaultDate)    'For Cell Validation. See if the Cattle Group Name changed.
    Private CurrentCGCol As Integer = 0             'For Event Handling. Detect if Cattle Group Selection changed.
    Private CurrentEconCol As Integer = 0           'For Event Handling. Detect if Econ Selection changed.
    ''' <summary>
    ''' Filled by LoadCattleGroups in date-descending order, bound as the combo's DataSource, and
    ''' searched by GroupID rather than by position.
    ''' </summary>
    Private CattleGroups As List(Of clsCattleGroup)
    Private CurrentCGName As String = ""            'For Cell Validation. See if the Cattle Group Name changed.
    Private CurrentEconName As String = ""

    Private CopiedPeriod As New clsPeriods("Empty Period", DefaultDate)
    ''' <summary>
    ''' GenerateDaySteps builds only the object that matches My.Settings.ProgramMode, so the other
    ''' one may still be Nothing; code that reads either must check the mode first, as
    ''' PopulateDayStepsRows and SetupSelectors do.
    ''' </summary>
    Private CurrentDayStepsProj As clsGroupDayStepsProj               'New Day Steps Object for Projection
    Private CurrentDayStepsAcct As clsGroupDayStepsAcct               'New Day Steps Object for Accounting

    ''' <summary>
    ''' Grid row index of the first day-step row. The tagging, cell-type, row-header and populate
    ''' routines all count up from here in the same order, covering rows DayStepsRowsStart to
    ''' DayStepsRowsStart + 28.
    ''' </summary>
    Private DayStepsRowsStart As Integer = 0
    Private DayStepsRowsShrunkEnd As Integer = DayStepsRowsStart + 0
    Private DayStepsRowsExpandedEnd As Integer = DayStepsRowsStart + 21 - 0
    Private DayStepsExpanded As Boolean = True
    ''' <summary>
    ''' Column of step 1. Step n sits at DayStepsColsStart + n - 1, and the Final column sits at
    ''' DayStepsColsStart + MaxColCount.
    ''' </summary>
    Private DayStepsColsStart As Integer = 0

    ''' <summary>
    ''' Widths of the label and units columns of the row header, applied both in SetupRowHeaderCols
    ''' and SetupDayStepsRowHeaders.
    ''' </summary>
    Private RowHeaderCol0Width As Integer = 185
    Private RowHeaderCol1Width As Integer = 80

    Private FormDefaultHeight As Integer = 475              'For Resetting Form Settings if Bad
    Private FormDefaultWidth As Integer = 1150              'For Resetting Form Settings if Bad
    ''' <summary>
    ''' GenerateDaySteps overwrites this with TtlDaysInPeriods, and the sheet gets MaxColCount + 2
    ''' columns. For example, 140 days give 142 columns: steps in 0 to 139, Final in 140 and one
    ''' more after it. NUDDayStepSelector's maximum is also taken from it.
    ''' </summary>
    Private MaxColCount As Integer = 365                    'Will change based on the number of days in Sim
    ''' <summary>
    ''' Must equal the 29 rows tagged in SetupDayStepsTags, because SetupFpSpread sizes the sheet
    ''' from it and EraseDayStepsColumns clears that many rows.
    ''' </summary>
    Private MaxRowCount As Integer = 29
    ''' <summary>
    ''' Held as Object, so the ButtonColor2 and Text assignments in SetupButtonCellTypes are
    ''' resolved at run time.
    ''' </summary>
    Private btnExpandGroupsCT As Object = New ButtonCellType
    Private btnExpandGroupTotalsCT As Object = New ButtonCellType

    Private _RefreshWht As Integer = 0
    ''' <summary>
    ''' Another form raises this to a RefreshWhat level while this one is inactive, and
    ''' frmDaySteps_Enter acts on it and resets it to None.
    ''' </summary>
    Public Property RefreshWht() As Integer
        Get
            Return _RefreshWht
        End Get
        Set(ByVal Value As Integer)
            _RefreshWht = Value
        End Set
    End Property

    ''' <summary>
    ''' Applied to NUDSetDecimalPlaces by SetupSelectors. The same limits of 1 and 5 are also
    ''' written directly in InitializeDecimalPlaces and HandleNUDSetDecimalPlacesChanged, so a
    ''' change here must be made there too.
    ''' </summary>
    Private MinDecimalPlaces As Integer = 1
    Private MaxDecimalPlaces As Integer = 5
#End Region
#Region " Day Steps Form Layout and Attributes "
#Region " Load Form "
    Private Sub frmDaySteps_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadForm()
    End Sub
    ''' <summary>
    ''' Builds the whole screen. It runs from the Load event and again from frmDaySteps_Enter when
    ''' another form asks for a reload. The order matters: the group must be chosen before the day
    ''' steps are generated, MaxColCount must be set before SetupFpSpread sizes the columns, and the
    ''' grid must be filled before SetupSelectors reads step dates.
    ''' </summary>
    Private Sub LoadForm()
        ' Saved first so the status bar can be restored on both the early exit and the normal end.
        Dim cStatusBackColor As Color = FormMain.TSSLabelMain.BackColor
        FormMain.TSSLabelMain.Text = RM.GetString("Loading Day Steps Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki
        Me.Cursor = Cursors.WaitCursor
        Me.Font = My.Settings.ProgramFont
        SetupDecimalPlacesSystem()
        SetupFormSizeLocState()
        SetupFormText()
        SetupToolTips()
        LoadCattleGroups()
        ' LoadCattleGroups found no groups, so the grid is never built; the status bar is restored
        ' and the Shown handler will close the form.
        If FormIsClosing Then FormMain.TSSLabelMain.BackColor = cStatusBackColor : FormMain.TSSLabelMain.Text = "" : Exit Sub
        GenerateDaySteps()
        InitializeComboBoxValues()
        SetupFpSpread()
        ReDrawForm()
        ' Row heights are scaled by the stored multiplier after ReDrawForm has filled and
        ' autosized the columns.
        SetRowHeights(fpsvDaySteps, 0, fpsvDaySteps.RowCount - 1, My.Settings.RowHeightMultiplier)
        InitializeExpandOrContractRows()
        ' Bounds the locators to the step count and step dates of the object GenerateDaySteps just
        ' built.
        SetupSelectors()
        fpsDaySteps.Refresh()
        UnHighlightSelectors()
        Me.Cursor = Cursors.Default
        FormMain.TSSLabelMain.BackColor = cStatusBackColor
        FormMain.TSSLabelMain.Text = ""
    End Sub
    ''' <summary>
    ''' Picks CurrentCG from the stored group list: the group whose GroupID matches
    ''' My.Settings.CurrentCattleGroupID, or else the first entry. With an empty list and no stored
    ''' groups, it shows a message and sets FormIsClosing.
    ''' </summary>
    Private Sub LoadCattleGroups()
        Dim lngIndex As Integer
        ' Date-descending order means the index 0 fallback is the first group in that date order.
        CattleGroups = FillCattleGroups(0, "", DefaultDate, True, DBSortOrder.DateDescending)
        If CattleGroups.Count > 0 Then
            lngIndex = CattleGroups.FindIndex(Function(x) x.GroupID = My.Settings.CurrentCattleGroupID)
            If lngIndex >= 0 Then
                CurrentCG = CattleGroups(lngIndex)
            Else 'didn't find anything
                CurrentCG = CattleGroups(0)
            End If
        Else
            ' If the list is empty but the stored count is not zero, loading goes on with the
            ' placeholder CurrentCG, and PopulateCattleGroupCombo later adds an Empty Group
            ' record.
            If My.Settings.CattleGroupsCount = 0 Then
                MsgBox(RM.GetString("There are no Cattle Groups defined.  Please define a Cattle Group before opening this form."), MsgBoxStyle.OkOnly, RM.GetString("No Cattle Groups Defined"))
                FormIsClosing = True
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the day-steps object for CurrentCG in the current program mode and resizes the
    ''' sheet to its step count plus the Final column and one spare column. It does not refill
    ''' cells, so a caller must run ReDrawForm or DrawForm afterwards to show the result.
    ''' </summary>
    Private Sub GenerateDaySteps()
        If My.Settings.ProgramMode = "Accounting" Then
            'If Accounting Level, Construct Accounting Level DaySteps
            CurrentDayStepsAcct = New clsGroupDayStepsAcct(CurrentCG)
            MaxColCount = CurrentDayStepsAcct.TtlDaysInPeriods
        Else
            ' The projection is built with a manual DMI environment adjustment of 0, whereas the
            ' checkbox and NUDManualDMIEnvAdj handlers pass NUDManualDMIEnvAdj.Value.
            CurrentDayStepsProj = New clsGroupDayStepsProj(CurrentCG, 0)  'Construct new Projection object
            MaxColCount = CurrentDayStepsProj.TtlDaysInPeriods
        End If
        fpsvDaySteps.ColumnCount = MaxColCount + DayStepsColsStart + 2
    End Sub
    Private Sub SetupDecimalPlacesSystem()
        InitializeDecimalPlaces()
    End Sub
    ''' <summary>
    ''' Keeps the stored decimal count between 1 and 5 before it reaches NUDSetDecimalPlaces;
    ''' anything outside that range is reset to 1 and saved.
    ''' </summary>
    Private Sub InitializeDecimalPlaces()
        If My.Settings.frmDayStepsDecimals < 1 Or My.Settings.frmDayStepsDecimals > 5 Then
            My.Settings.frmDayStepsDecimals = 1
            My.Settings.Save()
        End If
        NUDSetDecimalPlaces.Value = My.Settings.frmDayStepsDecimals
    End Sub
    ''' <summary>
    ''' Shows the decimal-place label and control only when the user-ID check returns True, and
    ''' hides both otherwise.
    ''' </summary>
    Private Sub SetDecimalPlacesVisibility()
        If Is_JALNENEX_User_ID() Then
            lblSetDecimalPlaces.Visible = True
            NUDSetDecimalPlaces.Visible = True
        Else
            lblSetDecimalPlaces.Visible = False
            NUDSetDecimalPlaces.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Export is offered only in Projection mode, because btnExportDaySteps_Click works on
    ''' CurrentDayStepsProj alone.
    ''' </summary>
    Private Sub SetExportDayStepsButtonVisibility()
        If (My.Settings.ProgramMode = "Projection") Then
            btnExportDaySteps.Visible = True
        Else
            btnExportDaySteps.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Each caption is looked up in the resource manager RM, using the English text as the key.
    ''' </summary>
    Private Sub SetupFormText()
        Me.Text = RM.GetString("Day Steps")
        lblCattleGroupCombo.Text = RM.GetString("Cattle Group Selector")
        lblDayStepSelector.Text = RM.GetString("Day Step Locator")
        lblDateSelector.Text = RM.GetString("Date Locator")
        lblSetDecimalPlaces.Text = RM.GetString("Decimal Places")

        ChkBoxAdjDMI.Text = RM.GetString("Auto Adjust DMI?")
        ChkBoxJALNENEXIntakeBiasAdj.Text = RM.GetString("Use JALNENEX DMI Bias Adjustment?")
        ChkBoxAutoAdjDMIEnv.Text = RM.GetString("Auto Adjust DMI for Environment?")
        ChkBoxAutoAdjMaintReq.Text = RM.GetString("Auto Adjust Maintenance Requirement?")

        btnExportDaySteps.Text = RM.GetString("Export Day Steps")
    End Sub
    Private Sub SetupToolTips()
        ToolTip1.SetToolTip(lblCattleGroupCombo, RM.GetString("Select a Cattle Group to work with."))
        ToolTip1.SetToolTip(comboCattleGroup, RM.GetString("Select a Cattle Group to work with."))
        ToolTip1.SetToolTip(lblDayStepSelector, RM.GetString("Moves focus to selected Day Step."))
        ToolTip1.SetToolTip(NUDDayStepSelector, RM.GetString("Moves focus to selected Day Step."))
        ToolTip1.SetToolTip(lblDateSelector, RM.GetString("Moves focus to selected Date."))
        ToolTip1.SetToolTip(DTPDateSelector, RM.GetString("Moves focus to selected Date."))
        ToolTip1.SetToolTip(lblSetDecimalPlaces, RM.GetString("Set the number of decimal places to display in the grid."))
        ToolTip1.SetToolTip(NUDSetDecimalPlaces, RM.GetString("Set the number of decimal places to display in the grid."))

        ToolTip1.SetToolTip(ChkBoxAdjDMI, RM.GetString("Use automatic adjustments away from the Basal DMI?"))
        ToolTip1.SetToolTip(ChkBoxJALNENEXIntakeBiasAdj, RM.GetString("Use the automatic JALNENEX DMI Bias Adjustment?"))
        ToolTip1.SetToolTip(ChkBoxAutoAdjDMIEnv, RM.GetString("Use the automatic adjustment of DMI for the Environment?"))
        ToolTip1.SetToolTip(ChkBoxAutoAdjMaintReq, RM.GetString("Use automatic adjustment of the Maintenance Energy Requirement?"))
        ToolTip1.SetToolTip(btnExportDaySteps, RM.GetString("Export full details of the Day Steps to a CSV file."))
    End Sub
    ''' <summary>
    ''' Lays out the sheet without filling values: cell types, row tags, per-row cell types and the
    ''' two-column row header, then grid-wide look and size. It is called on load and by DrawForm
    ''' after a group change, because the column count follows MaxColCount.
    ''' </summary>
    Public Sub SetupFpSpread()
        SetupButtonCellTypes()
        SetupComboCellTypes()
        SetupDayStepsTags()
        SetupDayStepsCellTypes()
        SetupRowHeaderCols()         'These are the static rows

        With fpsDaySteps
            .TextTipPolicy = TextTipPolicy.FloatingFocus
            .HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded
            .VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
            .Font = My.Settings.ProgramFont
        End With
        With fpsvDaySteps
            'Set Sheet1 worksheet properties.
            .Protect = True
            .LockForeColor = My.Settings.LockedCellForegroundColor
            .RowCount = MaxRowCount              'This will generate empty cells for text in the Row Header.
            .ColumnCount = MaxColCount + DayStepsColsStart + 2
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor

            ' Centres every cell of the current row and column range, so this must run after
            ' RowCount and ColumnCount are set.
            .Cells(0, 0, .Rows.Count - 1, .Columns.Count - 1).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(0, 0, .Rows.Count - 1, .Columns.Count - 1).VerticalAlignment = CellVerticalAlignment.Center
            ' Row 0 holds the step numbers, so the built-in column letters are hidden.
            .ColumnHeaderVisible = False
            .Rows(0, .RowCount - 1).Resizable = True
            .Columns(0, .ColumnCount - 1).Resizable = True
        End With
    End Sub
    ''' <summary>
    ''' Maps the Enter key to moving down one row while focus is anywhere inside the spread control.
    ''' </summary>
    Private Sub SetupInputMap()
        Dim myInputMap As New FarPoint.Win.Spread.InputMap
        myInputMap = fpsDaySteps.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        myInputMap.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
    End Sub
    ''' <summary>
    ''' Gives the expand button cell type a face colour and a "+" caption.
    ''' </summary>
    Private Sub SetupButtonCellTypes()
        btnExpandGroupsCT.ButtonColor2 = SystemColors.ButtonFace
        btnExpandGroupsCT.Text = "+"
    End Sub
    Private Sub SetupComboCellTypes()
    End Sub
    ''' <summary>
    ''' Gives the row header two columns, a label column and a units column, turns off automatic
    ''' header numbering, then writes the labels through SetupDayStepsRowHeaders.
    ''' </summary>
    Public Sub SetupRowHeaderCols()
        With fpsvDaySteps
            .RowHeader.ColumnCount = 2
            .RowHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Columns(0).Width = RowHeaderCol0Width
            .RowHeader.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .RowHeader.Columns(1).Width = RowHeaderCol1Width
            .RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        End With
        SetupDayStepsRowHeaders()
    End Sub
    ''' <summary>
    ''' Tags every row with a name. HandleProgramModeRowVisibility picks rows by these tags, so a
    ''' renamed tag also needs its Case entry renamed. Row order here is shared with
    ''' SetupDayStepsCellTypes, SetupDayStepsRowHeaders and PopulateDayStepsRows, and all four, plus
    ''' MaxRowCount, must change together.
    ''' </summary>
    Private Sub SetupDayStepsTags()
        Dim lngRow As Integer = DayStepsRowsStart
        With fpsvDaySteps
            .Rows(lngRow).Tag = "StepNumber" : lngRow += 1
            .Rows(lngRow).Tag = "StepDate" : lngRow += 1
            .Rows(lngRow).Tag = "AgeDays" : lngRow += 1
            .Rows(lngRow).Tag = "BodyWeight" : lngRow += 1
            .Rows(lngRow).Tag = "PeriodName" : lngRow += 1
            .Rows(lngRow).Tag = "PeriodRecipe" : lngRow += 1
            .Rows(lngRow).Tag = "DMISectTitle" : lngRow += 1
            .Rows(lngRow).Tag = "InputtedDMI" : lngRow += 1
            .Rows(lngRow).Tag = "BasalDMINRC84" : lngRow += 1                     'Based on Updated or Input Average Temperature.
            .Rows(lngRow).Tag = "BiasAdjDMI" : lngRow += 1                'Application of "Bias" or "noBias" Adjustment (default)
            .Rows(lngRow).Tag = "EnvAdjDMI" : lngRow += 1
            .Rows(lngRow).Tag = "UsedDMI" : lngRow += 1
            .Rows(lngRow).Tag = "MaintSectTitle" : lngRow += 1
            .Rows(lngRow).Tag = "DietNEmTotal" : lngRow += 1
            .Rows(lngRow).Tag = "DietNEgTotal" : lngRow += 1
            .Rows(lngRow).Tag = "LCT" : lngRow += 1
            .Rows(lngRow).Tag = "MEColdReq" : lngRow += 1
            .Rows(lngRow).Tag = "BasalNEmReq" : lngRow += 1
            .Rows(lngRow).Tag = "NEmColdReq" : lngRow += 1
            .Rows(lngRow).Tag = "MaintReqNRC84" : lngRow += 1
            .Rows(lngRow).Tag = "ADGSectTitle" : lngRow += 1
            .Rows(lngRow).Tag = "InputtedADG" : lngRow += 1
            .Rows(lngRow).Tag = "FeedForMaint" : lngRow += 1
            .Rows(lngRow).Tag = "FeedForGain" : lngRow += 1
            .Rows(lngRow).Tag = "NEgAvail" : lngRow += 1
            .Rows(lngRow).Tag = "UsedADG" : lngRow += 1
            .Rows(lngRow).Tag = "TotalsSectTitle" : lngRow += 1
            .Rows(lngRow).Tag = "TotalDMFed" : lngRow += 1
            .Rows(lngRow).Tag = "TotalGain" : lngRow += 1
        End With
    End Sub
    ''' <summary>
    ''' Gives each row its display cell type and locks it. ADGCT and PurBWCT read the decimal
    ''' setting when they are created here, so HandleNUDSetDecimalPlacesChanged calls this again
    ''' before redrawing.
    ''' </summary>
    Private Sub SetupDayStepsCellTypes()
        Dim lngRow As Integer
        Dim lngDecimalPlaces As Integer = 0
        Dim PurBWCT As New CellType.NumberCellType
        Dim ADGCT As New CellType.NumberCellType

        ADGCT.AllowEditorVerticalAlign = True
        ADGCT.DecimalPlaces = My.Settings.frmDayStepsDecimals
        ADGCT.ShowSeparator = True
        ' The body-weight row drops decimals only at the lowest setting. A setting of 1 gives
        ' weight 0 decimals and the ADGCT rows 1, while a setting of 3 gives both 3.
        If My.Settings.frmDayStepsDecimals = 1 Then
            lngDecimalPlaces = 0
        Else
            lngDecimalPlaces = My.Settings.frmDayStepsDecimals
        End If
        PurBWCT.AllowEditorVerticalAlign = True
        PurBWCT.DecimalPlaces = lngDecimalPlaces
        PurBWCT.ShowSeparator = True
        With fpsvDaySteps
            ' Row 0 step number, 1 date, 2 age, 3 body weight, 4 and 5 period text, 6 section
            ' title. The ADGCT rows are 7 to 11, 13 to 19 and 21 to 25, the titles are 12, 20 and
            ' 26, and rows 27 and 28 are the totals.
            lngRow = DayStepsRowsStart : .Rows(lngRow).CellType = GeneralTextCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = GeneralCellAsDateCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = PurchaseInAgeDaysCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = PurBWCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = GeneralTextCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = GeneralTextCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = GeneralTextCT : .Rows(lngRow).Locked = True : lngRow += 1

            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = GeneralTextCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = GeneralTextCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = ADGCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = GeneralTextCT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = GeneralDecimal1CT : .Rows(lngRow).Locked = True : lngRow += 1
            .Rows(lngRow).CellType = GeneralDecimal1CT : .Rows(lngRow).Locked = True : lngRow += 1
        End With
    End Sub
    ''' <summary>
    ''' Writes the label column and the units column of the row header, row for row in the same
    ''' order as the tags.
    ''' </summary>
    Private Sub SetupDayStepsRowHeaders()
        Dim lngSpreadRow As Integer
        Dim lngRowHeaderCol As Integer = 0
        fpsvDaySteps.RowHeaderAutoText = HeaderAutoText.Blank
        With fpsvDaySteps.RowHeader
            .ColumnCount = 2
            .Columns(0).Width = RowHeaderCol0Width
            .Columns(1).Width = RowHeaderCol1Width
            lngSpreadRow = DayStepsRowsStart
            ' The five section-title rows, 0, 6, 12, 20 and 26, get the emphatic font; the rows
            ' under them are indented with RowHeaderIndentStr.
            .Cells(lngSpreadRow, lngRowHeaderCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RM.GetString("Step") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Step Date") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Age") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Body Weight") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Period Name") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Period Recipe") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RM.GetString("Dry Matter Intake") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Inputted DMI") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Basal DMI") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Bias Adjusted DMI") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Env and Bias Adjusted DMI") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Used DMI") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RM.GetString("Maintenance Requirement") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Total NEm") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Total NEg") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("LCT") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("ME Cold Req") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Basal NEm Req") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("NEm Cold Req") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Used Maint Req") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RM.GetString("Average Daily Gain") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Inputted ADG") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Feed for Maint") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Feed for Gain") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("NEg Available") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Used ADG") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Font = My.Settings.ProgramFontEmphatic
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RM.GetString("Totals") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Total DM Fed") : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = RowHeaderIndentStr & RM.GetString("Total Gain") : lngSpreadRow += 1

            'Column 1 (cell units)
            lngSpreadRow = DayStepsRowsStart
            ' The units column restarts at row DayStepsRowsStart. The bare increments skip the
            ' section-title rows 6, 12, 20 and 26 so that each unit lines up with its label.
            lngRowHeaderCol += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & RM.GetString("days") & ")" : lngSpreadRow += 1
            ' Unit text comes from kgORlbs, Get_Energy_Units and CORF at the moment the header is
            ' written, so a change of unit setting appears only after SetupFpSpread runs again.
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "" : lngSpreadRow += 1
            lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & Get_Energy_Units() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & Get_Energy_Units() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & CORF() & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & Get_Energy_Units() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & Get_Energy_Units() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & Get_Energy_Units() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & Get_Energy_Units() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & Get_Energy_Units() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("day") & ")" : lngSpreadRow += 1
            lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("hd") & ")" : lngSpreadRow += 1
            .Cells(lngSpreadRow, lngRowHeaderCol).Value = "(" & kgORlbs() & "/" & RM.GetString("hd") & ")" : lngSpreadRow += 1
        End With
    End Sub
#End Region
#Region " Populate Form Rows and Columns "
    ''' <summary>
    ''' Fills one column per step from the day-steps object of the current mode, then the Final
    ''' column. Each value is converted or formatted for display, so the grid holds display values.
    ''' The row writes follow the tag order exactly, and a bare increment stands for each
    ''' section-title row.
    ''' </summary>
    Private Sub PopulateDayStepsRows()
        Dim lngRowIndex As Integer
        Dim lngSpreadRow As Integer
        ' Starts one column to the left because the column is advanced before each step is
        ' written, which puts step 1 at DayStepsColsStart.
        Dim lngSpreadCol As Integer = DayStepsColsStart - 1
        Dim lngStepNum As Integer

        With fpsvDaySteps
            If My.Settings.ProgramMode = "Accounting" Then
                ' Builds the object if it has not been built yet, for example after a mode change.
                If IsNothing(CurrentDayStepsAcct) Then GenerateDaySteps()
                ' The loop counter is the step number, from 1 to MaxColCount. Step n goes into
                ' column DayStepsColsStart + n - 1.
                For lngRowIndex = 1 To MaxColCount
                    lngStepNum = lngRowIndex
                    lngSpreadRow = DayStepsRowsStart : lngSpreadCol += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = lngStepNum : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsAcct.StepDate(lngStepNum) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsAcct.AgeDays(lngStepNum) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("BodyWeight", 1, CurrentDayStepsAcct.BodyWeight(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsAcct.PeriodName(lngStepNum) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsAcct.PeriodRecipe(lngStepNum) : lngSpreadRow += 1
                    lngSpreadRow += 1                                        'Accounting Row Skips first Dry Matter Intake Sect Title.
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("PeriodInputtedDMI", 1, CurrentDayStepsAcct.InputtedDMI(lngStepNum)) : lngSpreadRow += 1
                    ' Accounting mode has no modelled DMI, maintenance or gain values, so 0 is
                    ' written; HandleProgramModeRowVisibility hides these rows in that mode.
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("PeriodInputtedDMI", 1, CurrentDayStepsAcct.UsedDMI(lngStepNum)) : lngSpreadRow += 1
                    lngSpreadRow += 1                                       'Accounting Row Skips first Maint Req Sect Title.
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    lngSpreadRow += 1                               'Accounting Row Skips first ADG Sect Title.
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("PeriodInputtedADG", 1, CurrentDayStepsAcct.InputtedADG(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsAcct.UsedADG(lngStepNum)) : lngSpreadRow += 1
                    lngSpreadRow += 1                                       'Accounting Row Skips first Totals Sect Title.
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsAcct.TotalDMFed(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsAcct.TotalGain(lngStepNum))
                Next
                'Now, populate the last column...
                lngStepNum = lngStepNum + 1
                ' The Final column reads index MaxColCount + 1 from the day-steps object, for
                ' example 141 when there are 140 steps, so AgeDays, BodyWeight, TotalDMFed and
                ' TotalGain must accept that index. With 0 steps the loop does not run, the index
                ' becomes 1 and Final lands at DayStepsColsStart.
                lngSpreadRow = DayStepsRowsStart : lngSpreadCol += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = RM.GetString("Final") : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsAcct.AgeDays(lngStepNum) : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("BodyWeight", 1, CurrentDayStepsAcct.BodyWeight(lngStepNum)) : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = 0 : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsAcct.TotalDMFed(lngStepNum)) : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsAcct.TotalGain(lngStepNum))
            Else
                ' Same column layout as the accounting branch, but every row gets a value from the
                ' projection object.
                If IsNothing(CurrentDayStepsProj) Then GenerateDaySteps()
                For lngRowIndex = 1 To MaxColCount
                    lngStepNum = lngRowIndex
                    lngSpreadRow = DayStepsRowsStart : lngSpreadCol += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = lngStepNum : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsProj.StepDate(lngStepNum) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsProj.AgeDays(lngStepNum) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("BodyWeight", 1, CurrentDayStepsProj.BodyWeight(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsProj.PeriodName(lngStepNum) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsProj.PeriodRecipe(lngStepNum) : lngSpreadRow += 1
                    lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("PeriodInputtedDMI", 1, CurrentDayStepsProj.InputtedDMI(lngStepNum)) : lngSpreadRow += 1
                    ' All five DMI rows go through ConvertValue with the PeriodInputtedDMI key, so
                    ' they share one unit conversion.
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("PeriodInputtedDMI", 1, CurrentDayStepsProj.BasalDMINRC84(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("PeriodInputtedDMI", 1, CurrentDayStepsProj.BiasAdjDMI(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("PeriodInputtedDMI", 1, CurrentDayStepsProj.EnvAdjDMI(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("PeriodInputtedDMI", 1, CurrentDayStepsProj.UsedDMI(lngStepNum)) : lngSpreadRow += 1
                    lngSpreadRow += 1
                    ' Energy rows are formatted with DisplayEnergy, the LCT row with DisplayTemp
                    ' and the feed and gain rows with DisplayWeight.
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayEnergy(CurrentDayStepsProj.DietNEmTotal(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayEnergy(CurrentDayStepsProj.DietNEgTotal(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayTemp(CurrentDayStepsProj.LCT(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayEnergy(CurrentDayStepsProj.MEColdReq(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayEnergy(CurrentDayStepsProj.BasalNEmReq(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayEnergy(CurrentDayStepsProj.NEmColdReq(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayEnergy(CurrentDayStepsProj.MaintReqNRC84(lngStepNum)) : lngSpreadRow += 1
                    lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("PeriodInputtedADG", 1, CurrentDayStepsProj.InputtedADG(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsProj.FeedForMaint(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsProj.FeedForGain(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayEnergy(CurrentDayStepsProj.NEgAvail(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsProj.UsedADG(lngStepNum)) : lngSpreadRow += 1
                    lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsProj.TotalDMFed(lngStepNum)) : lngSpreadRow += 1
                    .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsProj.TotalGain(lngStepNum))
                Next

                'Now, populate the last column...
                lngStepNum = lngStepNum + 1
                ' In projection mode the Final column shows only age, body weight and the two
                ' totals; every per-day row is left blank.
                lngSpreadRow = DayStepsRowsStart : lngSpreadCol += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = RM.GetString("Final") : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = CurrentDayStepsProj.AgeDays(lngStepNum) : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = ConvertValue("BodyWeight", 1, CurrentDayStepsProj.BodyWeight(lngStepNum)) : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = "" : lngSpreadRow += 1
                lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsProj.TotalDMFed(lngStepNum)) : lngSpreadRow += 1
                .Cells(lngSpreadRow, lngSpreadCol).Value = DisplayWeight(CurrentDayStepsProj.TotalGain(lngStepNum))
            End If
        End With
    End Sub
    ''' <summary>
    ''' Clears MaxRowCount rows by MaxColCount + 2 columns from the first day-step cell. This covers
    ''' every step, the Final column and the spare column, and leaves the row-header labels alone,
    ''' since those live in the separate RowHeader.
    ''' </summary>
    Private Sub EraseDayStepsColumns()
        With fpsvDaySteps
            .Cells(DayStepsRowsStart, DayStepsColsStart, DayStepsRowsStart + MaxRowCount - 1, DayStepsColsStart + MaxColCount + 1).Value = ""
        End With
    End Sub
    ''' <summary>
    ''' Installs a new five-by-five DefaultSheetDataModel as the active sheet's data model, so all
    ''' earlier cell values go with the old model, then clears a range on the new one.
    ''' </summary>
    Private Sub EraseDayStepsbyRange()
        Dim SheetModel As New DefaultSheetDataModel(5, 5)
        fpsDaySteps.ActiveSheet.Models.Data = SheetModel
        SheetModel.ClearData(DayStepsRowsStart, DayStepsColsStart, fpsvDaySteps.RowCount, fpsvDaySteps.ColumnCount)
    End Sub
    Private Sub fpsDaySteps_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fpsDaySteps.ButtonClicked
    End Sub
    Private Sub InitializeExpandOrContractRows()
    End Sub
    Private Sub ExpandGroups_ButtonClicked()
    End Sub
    ''' <summary>
    ''' Sets each column in the range to the width of its widest content. A FirstCol or LastCol of
    ''' -1 means the sheet's first or last column.
    ''' </summary>
    Private Sub AutoSizeAllColumnsInFPSheet(ByRef FarPointSpread As FpSpread, ByVal SheetIndex As Integer, Optional ByVal FirstCol As Integer = -1, Optional ByVal LastCol As Integer = -1)
        Dim ColWidth As Single
        Dim ColIndex As Integer
        Dim firstColIndex As Integer
        Dim lastColIndex As Integer
        If FirstCol = -1 Then firstColIndex = 0 Else firstColIndex = FirstCol
        If LastCol = -1 Then lastColIndex = FarPointSpread.Sheets(SheetIndex).ColumnCount - 1 Else lastColIndex = LastCol
        ' The last column is never below 2, so columns 0 to 2 are always resized.
        If lastColIndex < 2 Then lastColIndex = 2       'Don't want to mess with Row Cell Formatting
        ' Any exception ends the loop quietly; columns already done keep their new widths and the
        ' rest keep their old ones.
        Try
            For ColIndex = firstColIndex To lastColIndex
                'Autosize the column widths
                ColWidth = FarPointSpread.Sheets(SheetIndex).GetPreferredColumnWidth(ColIndex)
                FarPointSpread.Sheets(SheetIndex).Columns(ColIndex).Width = ColWidth

            Next ColIndex
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Binds the combo to CattleGroups and selects the stored current group; this also writes the
    ''' chosen group back to My.Settings.
    ''' </summary>
    Private Sub InitializeComboBoxValues()
        PopulateCattleGroupCombo(comboCattleGroup, My.Settings.CurrentCattleGroupID)
    End Sub
#End Region
#End Region
#Region " Group Selector "
    ''' <summary>
    ''' The Shown event is where the form both opens the handlers to user changes and closes itself
    ''' when LoadForm stopped early.
    ''' </summary>
    Private Sub frmDaySteps_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        FormShown = True
        If FormIsClosing Then Me.Close()
    End Sub
    ''' <summary>
    ''' Marks the form as closing so validating handlers, which run as focus leaves controls during
    ''' close, skip their rebuilds.
    ''' </summary>
    Private Sub frmDaySteps_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        FormIsClosing = True
    End Sub
    ''' <summary>
    ''' Only rebuilds the day-steps object and MaxColCount; nothing on screen changes until
    ''' ReDrawForm or DrawForm runs.
    ''' </summary>
    Public Sub RunProjections()
        GenerateDaySteps()
    End Sub

    ''' <summary>
    ''' Full layout plus refill, used after a group change because the column count, cell types and
    ''' row headers all depend on the new data.
    ''' </summary>
    Public Sub DrawForm()
        fpsDaySteps.SuspendLayout()
        SetupFpSpread()
        ReDrawForm()
        fpsDaySteps.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Refills the grid from the existing day-steps object without rebuilding it. It resets the
    ''' column count, erases the data area, writes values, syncs the checkboxes and mode-dependent
    ''' visibility, then autosizes.
    ''' </summary>
    Public Sub ReDrawForm()
        Me.Cursor = Cursors.WaitCursor
        fpsDaySteps.SuspendLayout()
        ' Resetting the column count here lets a MaxColCount changed by RunProjections take effect
        ' before the erase and fill.
        fpsvDaySteps.ColumnCount = DayStepsColsStart + MaxColCount + 2
        EraseDayStepsColumns()
        PopulateDayStepsRows()
        ' Setting Checked raises CheckedChanged when the value differs. After the form is shown
        ' and outside a reload, that handler writes the same value back to CurrentCG, rebuilds the
        ' projection and calls ReDrawForm again; this stops once the boxes match.
        PopulateAdjustmentChkBoxes()
        HandleProgramModeRowVisibility()
        SetExportDayStepsButtonVisibility()
        ' Covers the steps and the Final column: columns 0 to MaxColCount + 1.
        AutoSizeAllColumnsInFPSheet(fpsDaySteps, 0, 0, MaxColCount + 1)
        fpsDaySteps.ResumeLayout()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs only for selections the user makes after the form is shown. It regenerates day steps
    ''' for the chosen group, rebuilds the sheet, scrolls to the first cell and re-bounds the
    ''' locators. Any exception is swallowed, leaving the previous grid in place.
    ''' </summary>
    Private Sub comboCattleGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboCattleGroup.SelectedIndexChanged
        If FormShown And Not FormIsClosing And Not FormIsReLoading And Not SelectorCombosBeingUpdated Then
            Try
                ' The group is matched on GroupID against SelectedValue, which
                ' PopulateCattleGroupCombo binds to GroupID.
                Dim lngIndex As Integer = CattleGroups.FindIndex(Function(x) x.GroupID = comboCattleGroup.SelectedValue)
                If lngIndex >= 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    CurrentCG = CattleGroups(lngIndex)
                    ' Stored so a later load, here or in another form, starts on this group.
                    My.Settings.CurrentCattleGroupID = CurrentCG.GroupID
                    GenerateDaySteps()
                    ' GenerateDaySteps must come first, because DrawForm and SetupSelectors read
                    ' the new MaxColCount and step dates.
                    DrawForm()
                    fpsvDaySteps.SetActiveCell(DayStepsRowsStart, DayStepsColsStart)
                    fpsDaySteps.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
                    SetupSelectors()
                    Me.Cursor = Cursors.Default
                Else    'didn't find anything
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Setting SelectedValue raises SelectedIndexChanged, which switches the group only after the
    ''' form has been shown. The group is given by GroupID, since the caller's list order can
    ''' differ from this form's.
    ''' </summary>
    Public Sub SetCurrentCattleGroup(ByVal GroupID As Long)
        comboCattleGroup.SelectedValue = GroupID
    End Sub
    ''' <summary>
    ''' Fills the combo from CattleGroups and selects the group with the given GroupID. It then
    ''' stores that group's ID, name, arrival date and combo index in My.Settings and sets the
    ''' module-level CurCattleGroup.
    ''' </summary>
    Private Sub PopulateCattleGroupCombo(ByRef GroupCombo As System.Windows.Forms.ComboBox, Optional ByVal SelectedValue As Long = -1)
        If IsNothing(CattleGroups) Then Exit Sub
        Dim lngIndex As Integer
        ' An empty list gets an Empty Group dated today, both in memory and through
        ' DBAddCattleGroup, so the combo and the settings always have a group to point at.
        If Not CattleGroups.Count > 0 Then
            'This is a default CG.  This should only happen if there are no CGs defined.
            Dim newCG As New clsCattleGroup(RM.GetString("Empty Group"), Today)
            CattleGroups.Add(newCG)
            DBAddCattleGroup(RM.GetString("Empty Group"), Today, newCG)
        End If
        ' Rebinding and setting SelectedValue both raise SelectedIndexChanged; this flag makes the
        ' handler ignore them.
        SelectorCombosBeingUpdated = True
        ' Clearing DataSource first makes the combo bind afresh even when CattleGroups is the same
        ' list object as before.
        GroupCombo.DataSource = Nothing
        GroupCombo.DataSource = CattleGroups
        GroupCombo.ValueMember = "GroupID"
        GroupCombo.DisplayMember = "NameAndDate"
        ' A SelectedValue of 0 or less, such as the default -1, selects the first group, and so
        ' does a GroupID that is not found.
        If SelectedValue > 0 Then
            'Get Index from SelectedValue
            lngIndex = CattleGroups.FindIndex(Function(x) x.GroupID = SelectedValue)
            If lngIndex < 0 Or lngIndex > CattleGroups.Count Then lngIndex = 0
        Else
            lngIndex = 0
        End If
        GroupCombo.SelectedValue = CattleGroups(lngIndex).GroupID
        SelectorCombosBeingUpdated = False

        My.Settings.CurrentCattleGroupID = CattleGroups(lngIndex).GroupID
        My.Settings.CurrentCattleGroupName = CattleGroups(lngIndex).GroupName
        My.Settings.CurrentCattleGroupArrivalDate = CattleGroups(lngIndex).GroupArrivalDate
        My.Settings.CurrentCattleGroupSelectedIndex = GroupCombo.SelectedIndex
        CurCattleGroup = CattleGroups(lngIndex)
        My.Settings.Save()
    End Sub
#End Region
#Region "Cell Validation "
    ''' <summary>
    ''' Shows the adjustment flags of CurrentCG; because of CheckedChanged, this can trigger the
    ''' rebuild described in ReDrawForm.
    ''' </summary>
    Private Sub PopulateAdjustmentChkBoxes()
        ChkBoxAdjDMI.Checked = CurrentCG.AdjustDMI
        ChkBoxJALNENEXIntakeBiasAdj.Checked = CurrentCG.JALNENEXIntakeBiasAdjust
        ChkBoxAutoAdjDMIEnv.Checked = CurrentCG.AutoAdjustDMIEnv
        ChkBoxAdjMaintReq.Checked = CurrentCG.AdjustMaintenance
        ChkBoxAutoAdjMaintReq.Checked = CurrentCG.AutoAdjustMaint
    End Sub
#End Region
#Region " Save and Restore Form Size, Location, State "
    ''' <summary>
    ''' After the form is shown, every resize is saved to My.Settings, so the next load restores it.
    ''' </summary>
    Private Sub frmDaySteps_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If FormShown Then
            Me.SuspendLayout()
            ' A maximized window is turned back into a normal window at the top-left corner sized
            ' by MaxSize, so the form never stays maximized.
            If Me.WindowState = FormWindowState.Maximized Then
                Me.WindowState = FormWindowState.Normal
                Me.Location = New Point(0, 0)
                Me.Size = MaxSize()
            End If
            My.Settings.frmDayStepsSize = Me.Size
            My.Settings.frmDayStepsLocation = Me.Location
            My.Settings.frmDayStepsState = Me.WindowState
            My.Settings.Save()
            UnHighlightSelectors()
            Me.ResumeLayout(True)
        End If
    End Sub
    ''' <summary>
    ''' Restores size, location and window state from My.Settings in that order, since
    ''' SetupFormState may override the size and location just set.
    ''' </summary>
    Private Sub SetupFormSizeLocState()
        SetupFormSize()
        SetupFormLocation()
        SetupFormState()
    End Sub
    ''' <summary>
    ''' A stored size under 200 in either dimension is replaced by the defaults of 1150 by 475 and
    ''' saved; otherwise the stored size is used.
    ''' </summary>
    Private Sub SetupFormSize()
        If My.Settings.frmDayStepsSize.Height < 200 Or My.Settings.frmDayStepsSize.Width < 200 Then
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmDayStepsSize = Me.Size
            My.Settings.Save()
        Else
            Me.Height = My.Settings.frmDayStepsSize.Height
            Me.Width = My.Settings.frmDayStepsSize.Width
        End If
    End Sub
    ''' <summary>
    ''' Negative coordinates are pulled to 0 and saved. For example, a stored position of -8, 20
    ''' becomes 0, 20.
    ''' </summary>
    Private Sub SetupFormLocation()
        Dim lblnSaveSettings As Boolean = False
        Me.Location = My.Settings.frmDayStepsLocation
        If Me.Left < 0 Then Me.Left = 0 : lblnSaveSettings = True
        If Me.Top < 0 Then Me.Top = 0 : lblnSaveSettings = True
        If lblnSaveSettings Then
            My.Settings.frmDayStepsLocation = Me.Location
            My.Settings.Save()
        End If
    End Sub
    ''' <summary>
    ''' A stored Minimized state opens as Normal. A stored Maximized state opens as Normal at the
    ''' top-left with the default size, so the form never opens minimized or maximized.
    ''' </summary>
    Private Sub SetupFormState()
        If My.Settings.frmDayStepsState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        ElseIf My.Settings.frmDayStepsState = FormWindowState.Maximized Then
            Me.Left = 0
            Me.Top = 0
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmDayStepsSize = Me.Size
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    ''' <summary>
    ''' Called from FormClosing so the last geometry is kept even without a final resize.
    ''' </summary>
    Private Sub SaveFormSizeLocState()
        SaveFormSize()
        SaveFormLocation()
        SaveFormState()
    End Sub
    Private Sub SaveFormSize()
        ' A zero height or width is replaced by the defaults before saving, so SetupFormSize never
        ' reads back a zero size.
        If Me.Size.Height = 0 Or Me.Size.Width = 0 Then
            Me.SuspendLayout()
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmDayStepsSize = Me.Size
        Else
            My.Settings.frmDayStepsSize = Me.Size
        End If
        My.Settings.Save()
    End Sub
    Private Sub SaveFormLocation()
        My.Settings.frmDayStepsLocation = Me.Location
        My.Settings.Save()
    End Sub
    Private Sub SaveFormState()
        ' Minimized is stored as Normal, so the form is not reopened minimized.
        If Me.WindowState = FormWindowState.Minimized Then
            My.Settings.frmDayStepsState = FormWindowState.Normal
        Else
            My.Settings.frmDayStepsState = Me.WindowState
        End If
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Runs as the form closes, after the Closing handler has already set FormIsClosing.
    ''' </summary>
    Private Sub frmDaySteps_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveFormSizeLocState()
    End Sub
#End Region
#Region " Setup Selectors "
    ''' <summary>
    ''' Validating fires when focus leaves the control; the Enter key path in the KeyPress handler
    ''' runs the same jump, so both can run for one entry.
    ''' </summary>
    Private Sub NUDDayStepSelector_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NUDDayStepSelector.Validating
        If Not FormIsClosing Then HandleNUDDayStepSelectorChanged()
    End Sub
    ''' <summary>
    ''' Moves to the column of the typed step in the step-number row and scrolls it to the top-left
    ''' corner. A step outside 1 to MaxColCount gives a message instead.
    ''' </summary>
    Private Sub HandleNUDDayStepSelectorChanged()
        'See if it is a valid step.
        ' if NOT then exit
        ' if so, then try to set the active cell
        Try
            ' Reads Text rather than Value so that typed but uncommitted input is used;
            ' non-numeric text throws into the empty Catch and nothing happens.
            Dim lngStep As Integer = CInt(NUDDayStepSelector.Text)
            If (lngStep > 0) And (lngStep <= MaxColCount) Then
                ' Step 5, for example, goes to column DayStepsColsStart + 4, which is row 0's
                ' step-number cell for that step.
                fpsvDaySteps.SetActiveCell(0, DayStepsColsStart + lngStep - 1)
                fpsDaySteps.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
            Else
                Dim ImSg As String = "An invalid Day Step was entered. " & vbNewLine & vbNewLine & "Day Step must be between 1 and " & MaxColCount & "."
                Dim ImCp As String = "Invalid Day Step Entered"
                Dim Msgbtn As MessageBoxButtons = MessageBoxButtons.OK
                Dim msgStyle As MessageBoxIcon = MessageBoxIcon.Asterisk
                Dim msgDefault As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1
                Dim msgresult As DialogResult = MessageBox.Show(ImSg, ImCp, Msgbtn, msgStyle, msgDefault)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub NUDDayStepSelector_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NUDDayStepSelector.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            HandleNUDDayStepSelectorChanged()
        End If
    End Sub

    Private Sub NUDSetDecimalPlaces_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NUDSetDecimalPlaces.Validating
        If Not FormIsClosing Then HandleNUDSetDecimalPlacesChanged()
    End Sub
    ''' <summary>
    ''' Stores a count of 1 to 5 (anything else becomes 1), rebuilds the numeric cell types with it
    ''' and redraws. The grid must be redrawn because existing cells keep the cell types set on
    ''' their rows.
    ''' </summary>
    Private Sub HandleNUDSetDecimalPlacesChanged()
        If NUDSetDecimalPlaces.Value < 1 Or NUDSetDecimalPlaces.Value > 5 Then
            My.Settings.frmDayStepsDecimals = 1
        Else
            My.Settings.frmDayStepsDecimals = NUDSetDecimalPlaces.Value
        End If
        My.Settings.Save()
        SetupDayStepsCellTypes()
        ReDrawForm()
    End Sub
    Private Sub NUDSetDecimalPlaces_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NUDSetDecimalPlaces.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            HandleNUDSetDecimalPlacesChanged()
        End If
    End Sub

    ''' <summary>
    ''' Bounds the step locator to 1 to MaxColCount and the decimal control to its limits, and
    ''' bounds the date locator to the first and last step dates of the current day-steps object. If
    ''' reading the dates fails, for example when the object is Nothing, the Catch sets a fixed
    ''' range.
    ''' </summary>
    Private Sub SetupSelectors()
        'Generate Date Range
        'Generate Date Increment
        NUDDayStepSelector.Minimum = 1
        NUDDayStepSelector.Maximum = MaxColCount
        NUDSetDecimalPlaces.Minimum = MinDecimalPlaces
        NUDSetDecimalPlaces.Maximum = MaxDecimalPlaces
        Try
            ' Widening to the full range first lets the new bounds be assigned in either order,
            ' because DateTimePicker throws when MinDate would exceed MaxDate.
            DTPDateSelector.MinDate = DateTimePicker.MinimumDateTime
            DTPDateSelector.MaxDate = DateTimePicker.MaximumDateTime
            If My.Settings.ProgramMode = "Accounting" Then
                ' StepDate(Count) is the last step's date, so only dates inside the group's
                ' periods can be picked.
                DTPDateSelector.MinDate = CurrentDayStepsAcct.StepDate(1)
                DTPDateSelector.MaxDate = CurrentDayStepsAcct.StepDate(CurrentDayStepsAcct.Count)
            Else
                DTPDateSelector.MinDate = CurrentDayStepsProj.StepDate(1)
                DTPDateSelector.MaxDate = CurrentDayStepsProj.StepDate(CurrentDayStepsProj.Count)
            End If
        Catch ex As Exception
            DTPDateSelector.MinDate = #1/1/2000#
            DTPDateSelector.MaxDate = #12/31/2020#
        End Try
    End Sub
    ''' <summary>
    ''' Only warns; e.Cancel is left unset, so focus still moves and the Validated handler still
    ''' runs.
    ''' </summary>
    Private Sub DTPDateSelector_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DTPDateSelector.Validating
        'See if it is a valid date.
        ' if NOT then exit
        If DTPDateSelector.Value >= DTPDateSelector.MinDate And DTPDateSelector.Value <= DTPDateSelector.MaxDate Then
            'ok, so now I can try to set the active cell
        Else
            Dim ImSg As String = "An invalid date was entered. " & vbNewLine & vbNewLine & "Date must be between " & DTPDateSelector.MinDate & " and " & DTPDateSelector.MaxDate & "."
            Dim ImCp As String = "Invalid Date Entered"
            Dim Msgbtn As MessageBoxButtons = MessageBoxButtons.OK
            Dim msgStyle As MessageBoxIcon = MessageBoxIcon.Asterisk
            Dim msgDefault As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1
            Dim msgresult As DialogResult = MessageBox.Show(ImSg, ImCp, Msgbtn, msgStyle, msgDefault)
        End If
    End Sub
    Private Sub DTPDateSelector_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPDateSelector.Validated
        HandleDTPDateSelectorChanged()
    End Sub
    ''' <summary>
    ''' Converts the picked date to a day offset from the first period's start date and moves to
    ''' that column in the step-date row. For example, a date 10 days after the start gives offset
    ''' 10, which is column DayStepsColsStart + 10 and holds step 11.
    ''' </summary>
    Private Sub HandleDTPDateSelectorChanged()
        Try
            Dim dteStepDate1 As Date = DTPDateSelector.Value
            Dim intStepNum As Integer
            'Get Day Offset from Start Day of 1st Period
            intStepNum = DateDiff(DateInterval.Day, CurrentCG.Periods.First().PeriodStartDate, dteStepDate1)
            ' Offsets from 0 to MaxColCount are accepted, so MaxColCount itself lands on the Final
            ' column. Anything else does nothing, and a group with no periods throws into the
            ' empty Catch.
            If (intStepNum >= 0) And (intStepNum <= MaxColCount) Then
                ' Row 1 is the StepDate row.
                fpsvDaySteps.SetActiveCell(1, DayStepsColsStart + intStepNum)
                fpsDaySteps.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
            Else
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DTPDateSelector_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DTPDateSelector.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            HandleDTPDateSelectorChanged()
        End If
    End Sub
#End Region
#Region " DMI Adjustment CheckBoxes Etc. "
    ''' <summary>
    ''' Each adjustment checkbox follows one pattern: after the form is shown, copy the new flag
    ''' into CurrentCG, rebuild the projection with the current manual environment adjustment,
    ''' redraw, and ask the cattle-group and simulation forms to reload. These handlers always
    ''' rebuild CurrentDayStepsProj, whatever the program mode; in Accounting mode
    ''' HandleProgramModeRowVisibility hides four of the five boxes.
    ''' </summary>
    Private Sub ChkBoxAdjDMI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxAdjDMI.CheckedChanged
        If FormShown And Not FormIsClosing And Not FormIsReLoading Then
            CurrentCG.AdjustDMI = ChkBoxAdjDMI.Checked
            CurrentDayStepsProj = Nothing
            CurrentDayStepsProj = New clsGroupDayStepsProj(CurrentCG, NUDManualDMIEnvAdj.Value)
            ReDrawForm()
            ' The change is in CurrentCG, which other forms also show, so they are flagged to
            ' reload the next time they are entered.
            SetRelatedFormsRefreshStatus()
        End If
    End Sub
    Private Sub ChkBoxJALNENEXIntakeBiasAdj_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkBoxJALNENEXIntakeBiasAdj.CheckedChanged
        If FormShown And Not FormIsClosing And Not FormIsReLoading Then
            CurrentCG.JALNENEXIntakeBiasAdjust = ChkBoxJALNENEXIntakeBiasAdj.Checked
            CurrentDayStepsProj = Nothing
            CurrentDayStepsProj = New clsGroupDayStepsProj(CurrentCG, NUDManualDMIEnvAdj.Value)
            ReDrawForm()
            SetRelatedFormsRefreshStatus()
        End If
    End Sub
    Private Sub ChkBoxAutoAdjDMIEnv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxAutoAdjDMIEnv.CheckedChanged
        If FormShown And Not FormIsClosing And Not FormIsReLoading Then
            CurrentCG.AutoAdjustDMIEnv = ChkBoxAutoAdjDMIEnv.Checked
            CurrentDayStepsProj = Nothing
            CurrentDayStepsProj = New clsGroupDayStepsProj(CurrentCG, NUDManualDMIEnvAdj.Value)
            ReDrawForm()
            SetRelatedFormsRefreshStatus()
        End If
    End Sub
    Private Sub ChkBoxAdjMaintReq_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxAdjMaintReq.CheckedChanged
        If FormShown And Not FormIsClosing And Not FormIsReLoading Then
            CurrentCG.AdjustMaintenance = ChkBoxAdjMaintReq.Checked
            CurrentDayStepsProj = Nothing
            CurrentDayStepsProj = New clsGroupDayStepsProj(CurrentCG, NUDManualDMIEnvAdj.Value)
            ReDrawForm()
            SetRelatedFormsRefreshStatus()
        End If
    End Sub
    Private Sub ChkBoxAutoAdjMaintReq_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxAutoAdjMaintReq.CheckedChanged
        If FormShown And Not FormIsClosing And Not FormIsReLoading Then
            CurrentCG.AutoAdjustMaint = ChkBoxAutoAdjMaintReq.Checked
            CurrentDayStepsProj = Nothing
            CurrentDayStepsProj = New clsGroupDayStepsProj(CurrentCG, NUDManualDMIEnvAdj.Value)
            ReDrawForm()
            SetRelatedFormsRefreshStatus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the projection with the control's value as the manual DMI environment adjustment
    ''' and redraws; any exception leaves the previous grid in place.
    ''' </summary>
    Private Sub HandleManualDMIEnvAdjChanged()
        Try
            ' The control's Decimal value is narrowed to Single for the constructor.
            Dim sngManualDMIEnvAdj As Single = NUDManualDMIEnvAdj.Value
            CurrentDayStepsProj = Nothing
            CurrentDayStepsProj = New clsGroupDayStepsProj(CurrentCG, sngManualDMIEnvAdj)
            ReDrawForm()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Validating and the Enter key both call the rebuild, so a typed value takes effect on Enter
    ''' or on leaving the control.
    ''' </summary>
    Private Sub NUDManualDMIEnvAdj_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NUDManualDMIEnvAdj.Validating
        If Not FormIsClosing Then HandleManualDMIEnvAdjChanged()
    End Sub
    Private Sub NUDManualDMIEnvAdj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NUDManualDMIEnvAdj.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            HandleManualDMIEnvAdjChanged()
        End If
    End Sub

    ''' <summary>
    ''' Matches rows by the tags from SetupDayStepsTags and shows or hides them for the program
    ''' mode, then does the same for the adjustment checkboxes. ReDrawForm calls it on every redraw,
    ''' so a mode change takes effect at the next redraw.
    ''' </summary>
    Private Sub HandleProgramModeRowVisibility()
        Dim Row As Row
        For Each Row In fpsvDaySteps.Rows
            Select Case Row.Tag
                ' Modelled rows appear only in Projection mode; in Accounting mode
                ' PopulateDayStepsRows writes 0 into them.
                Case "BasalDMINRC84",
                        "BiasAdjDMI",
                        "EnvAdjDMI",
                        "UsedDMI",
                        "MaintSectTitle",
                        "DietNEmTotal",
                        "DietNEgTotal",
                        "LCT",
                        "MEColdReq",
                        "BasalNEmReq",
                        "NEmColdReq",
                        "MaintReqNRC84",
                        "FeedForMaint",
                        "FeedForGain",
                        "NEgAvail",
                        "UsedADG"
                    If My.Settings.ProgramMode = "Accounting" Then
                        Row.Visible = False
                    Else
                        Row.Visible = True
                    End If
                ' Inputted DMI and ADG appear only in Accounting mode, though the projection
                ' branch fills them too.
                Case "InputtedDMI",
                     "InputtedADG"
                    If My.Settings.ProgramMode = "Accounting" Then
                        Row.Visible = True
                    Else
                        Row.Visible = False
                    End If
                ' Step, date, age, weight, period, section-title rows other than maintenance, and
                ' the totals keep whatever visibility they already had.
                Case Else
            End Select
        Next
        ' ChkBoxAdjMaintReq is not in this list, so its visibility is set elsewhere.
        If My.Settings.ProgramMode = "Accounting" Then
            ChkBoxAdjDMI.Visible = False
            ChkBoxJALNENEXIntakeBiasAdj.Visible = False
            ChkBoxAutoAdjDMIEnv.Visible = False
            ChkBoxAutoAdjMaintReq.Visible = False
        Else
            ChkBoxAdjDMI.Visible = True
            ChkBoxJALNENEXIntakeBiasAdj.Visible = True
            ChkBoxAutoAdjDMIEnv.Visible = True
            ChkBoxAutoAdjMaintReq.Visible = True
        End If
    End Sub

#End Region
#Region " Set Refresh Status for Other Forms "
    ''' <summary>
    ''' Raises the refresh level of the cattle-group and simulation forms to ReLoad when they exist.
    ''' The comparison only ever raises a pending level, so a request with a larger RefreshWhat
    ''' value is kept.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus()
        Dim refreshStatus As RefreshWhat = RefreshWhat.ReLoad
        If Not IsNothing(FormCattleGroups) Then
            If refreshStatus > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = refreshStatus
        End If
        refreshStatus = RefreshWhat.ReLoad
        If Not IsNothing(FormSimulation) Then
            If refreshStatus > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = refreshStatus
        End If
    End Sub
#End Region
#Region " Screen Visibility and Refresh "
    ''' <summary>
    ''' Acts on a refresh level that other forms set while this one was inactive, then resets it to
    ''' None. For ReLoad, the active sheet and cell are saved before LoadForm and restored after.
    ''' FormIsReLoading keeps the checkbox and combo handlers from reacting to the values LoadForm
    ''' sets.
    ''' </summary>
    Private Sub frmDaySteps_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter, Me.Activated
        ' DataSet and DataEnv have no action here but are still reset to None below.
        Select Case RefreshWht
            Case RefreshWhat.None
            Case RefreshWhat.ReDraw
                ReDrawForm()
            Case RefreshWhat.ReLoad
                Dim intSheet As Integer = fpsDaySteps.ActiveSheetIndex
                Dim intRow As Integer
                Dim intCol As Integer
                intRow = fpsDaySteps.ActiveSheet.ActiveRowIndex
                intCol = fpsDaySteps.ActiveSheet.ActiveColumnIndex
                FormIsReLoading = True
                LoadForm()
                FormIsReLoading = False
                fpsDaySteps.ActiveSheet = fpsDaySteps.Sheets(intSheet)
                fpsDaySteps.Sheets(intSheet).SetActiveCell(intRow, intCol)
            Case RefreshWhat.DataSet
            Case RefreshWhat.DataEnv
        End Select
        ' Reset after any branch. Enter and Activated both route here, so the second event for the
        ' same activation sees None and only brings the form to the front.
        RefreshWht = RefreshWhat.None
        Me.BringToFront()
    End Sub
    ''' <summary>
    ''' Clears the module-level reference so other code can tell the form is gone and create a new
    ''' one.
    ''' </summary>
    Private Sub frmDaySteps_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        FormDaySteps = Nothing
    End Sub
#End Region
#Region " Control Focus "
    Public Delegate Sub InvokeDelegate()

    ''' <summary>
    ''' Posts the highlight removal through BeginInvoke so it runs after the current message
    ''' finishes and any selection the combo makes has already happened. The handle check is needed
    ''' because BeginInvoke requires a created window handle.
    ''' </summary>
    Private Sub UnHighlightSelectors()
        If comboCattleGroup.IsHandleCreated() Then
            comboCattleGroup.BeginInvoke(New InvokeDelegate(AddressOf UnHighlightCattleGroupSelector))
        End If
    End Sub
    Public Sub UnHighlightCattleGroupSelector()
        comboCattleGroup.SelectionLength = 0
    End Sub
#End Region
#Region " Export Day Steps "
    ''' <summary>
    ''' Exports the projection's day steps to a CSV file in Misc_Folder_Path after the user
    ''' confirms. It works through module-level state: DayStepsExport and AppendDayStepsExport, the
    ''' DayStepsExportFormat number format, and the DayStepsExportRow and DayStepsExportAllRows text
    ''' buffers.
    ''' </summary>
    Private Sub btnExportDaySteps_Click(sender As Object, e As EventArgs) Handles btnExportDaySteps.Click
        ' The file name is the group name, the localized title and a timestamp. Month and day are
        ' not zero-padded, while hour, minute and second are always two digits.
        DayStepsExportFilePath = Misc_Folder_Path & "\" & CurrentCG.GroupName & " - " & RM.GetString("Day Steps") & " (" & Now.Month & "-" & Now.Day & "-" & Now.Year & " " & Format(Now.Hour, "00") & Format(Now.Minute, "00") & Format(Now.Second, "00") & ")" & ".csv"
        Dim msg As String = RM.GetString("The Day Steps will be exported to a CSV file named") & ":" & vbCrLf & vbCrLf & DayStepsExportFilePath & vbCrLf & vbCrLf & RM.GetString("Do you want to continue?")
        Dim cap As String = RM.GetString("Export Day Steps") & "?"
        Dim btn As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim Result As DialogResult = MessageBox.Show(msg, cap, btn, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If Result = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            DayStepsExport = True
            AppendDayStepsExport = False
            ' The decimal control's value picks the number format, for example 3 gives "0.000";
            ' values outside 0 to 5 fall to six places.
            Select Case NUDSetDecimalPlaces.Value
                Case 0
                    DayStepsExportFormat = "0"
                Case 1
                    DayStepsExportFormat = "0.0"
                Case 2
                    DayStepsExportFormat = "0.00"
                Case 3
                    DayStepsExportFormat = "0.000"
                Case 4
                    DayStepsExportFormat = "0.0000"
                Case 5
                    DayStepsExportFormat = "0.00000"
                Case Else
                    DayStepsExportFormat = "0.000000"
            End Select

            ' The header is written first without appending, which starts the file fresh; the body
            ' is appended below it.
            CurrentDayStepsProj.ExportDayStepsHeaderToCSV(DayStepsExportFilePath, AppendDayStepsExport)
            DayStepsExportRow = ""
            DayStepsExportAllRows = ""

            ' The text appended next is whatever DayStepsExportAllRows holds after this
            ' constructor runs with DayStepsExport set to True. The buffers are cleared just
            ' before construction so only this export's rows are included.
            CurrentDayStepsProj = New clsGroupDayStepsProj(CurrentCG, NUDManualDMIEnvAdj.Value)

            ' The final True appends to the file that holds the header.
            My.Computer.FileSystem.WriteAllText(DayStepsExportFilePath, DayStepsExportAllRows, True)
            DayStepsExportRow = ""
            DayStepsExportAllRows = ""

            DayStepsExport = False
            AppendDayStepsExport = False

            msg = RM.GetString("Export Successful")
            cap = RM.GetString("Export Day Steps")
            btn = MessageBoxButtons.OK
            Result = MessageBox.Show(msg, cap, btn, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            ' On failure, only the export flag is reset and no message is shown, so a partly
            ' written file may remain on disk.
            DayStepsExport = False
        End Try
    End Sub
#End Region

End Class
