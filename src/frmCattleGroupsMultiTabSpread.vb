' Defines the designer half of a Windows Form built around a FarPoint Spread sheet, plus the
' form-wide state its other code relies on. The sheet's rows are split into vertical bands: cattle
' groups, economics, projection switches, periods, period environments, group totals and desired
' weight. Each band has a start row, a shrunk end, an expanded end and an expanded flag. Each
' start is computed from the previous band's expanded end, so resizing one band moves every band
' below it. Dispose releases the designer components container before the base form, and the
' constructor builds the controls through InitializeComponent.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures MyBase.Dispose still runs if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not during
            ' finalization, and only if the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents TSBDaySteps As ToolStripButton
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents ClsEconomicsBindingSource As BindingSource
    Friend WithEvents ClsCattleGroupBindingSource As BindingSource
    Friend WithEvents TLPSelectors As TableLayoutPanel
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents TSSBDesiredOutWeight As ToolStripSplitButton

    Dim FormShown As Boolean = False
    Dim FormIsClosing As Boolean = False
    Dim FormIsReLoading As Boolean = False
    Dim CattleGroupBeingRenamed As Boolean = False
    Dim CattleGroupComboBeingRequeried As Boolean = False
    Dim SelectorCombosBeingUpdated As Boolean = False

    Dim EconTemplatesCount As Integer
    Dim EnvTemplatesCount As Integer

    Dim PreviousPeriodsCount As Integer = 0
    Dim CurrentPeriodsCount As Integer = 0

    Dim PreviousCGName As String = ""
    ''' <summary>
    ''' -1 comes before column index 0, so it matches no sheet column until a real column is stored.
    ''' </summary>
    Dim PreviousCGCol As Integer = -1
    ''' <summary>
    ''' These placeholder groups and periods are built during field initialization, so each field
    ''' refers to an object from the start.
    ''' </summary>
    Dim PreviousCG As New clsCattleGroup("Empty Previous Cattle Group", DefaultDate)

    Dim CurrentCG As New clsCattleGroup("Empty Current Cattle Group", DefaultDate)
    Dim CurrentCGCol As Integer = 0
    Dim CurrentCGName As String = ""

    Dim TempCG As New clsCattleGroup("Temp Cattle Group", DefaultDate)

    Dim CopiedPeriod As New clsPeriods("Empty Copied Period", DefaultDate)
    Dim CopiedCG As New clsCattleGroup("Empty Copied Cattle Group", DefaultDate)

    ''' <summary>
    ''' Ranges are inclusive, so this band covers rows 0 to 16 when expanded and row 0 alone when
    ''' shrunk.
    ''' </summary>
    Dim CattleGroupRowsStart As Integer = 0
    Dim CattleGroupRowsShrunkEnd As Integer = CattleGroupRowsStart + 0
    Dim CattleGroupRowsExpandedEnd As Integer = CattleGroupRowsStart + 16
    Dim CattleGroupsExpanded As Boolean = True

    ''' <summary>
    ''' Offsetting by only + 1 leaves no spacer row, so economics directly follows at rows 17 to 31
    ''' and shrinks to row 17.
    ''' </summary>
    Dim EconomicsRowsStart As Integer = CattleGroupRowsExpandedEnd + 1
    Dim EconomicsRowsShrunkEnd As Integer = EconomicsRowsStart + 0
    Dim EconomicsRowsExpandedEnd As Integer = EconomicsRowsStart + 14
    Dim EconomicsExpanded As Boolean = True
    Dim EconomicsChanged As Boolean = False

    ''' <summary>
    ''' This band starts on row 32, the row after the expanded economics band ends, so the
    ''' switches span 32 to 36.
    ''' </summary>
    Dim ProjectionSwitchesRowsStart As Integer = EconomicsRowsExpandedEnd + 1
    Dim ProjectionSwitchesRowsShrunkEnd As Integer = ProjectionSwitchesRowsStart
    Dim ProjectionSwitchesRowsExpandedEnd As Integer = ProjectionSwitchesRowsStart + 4
    ''' <summary>
    ''' With no initializer this flag starts False, while every other band's flag starts True.
    ''' </summary>
    Dim ProjectionSwitchesExpanded As Boolean

    ''' <summary>
    ''' The + 2 offsets leave one row between bands. The result is periods 38 to 55, period
    ''' environments 57 to 62, group totals 64 to 98 and desired weight 100 to 106.
    ''' </summary>
    Dim PeriodRowsStart As Integer = ProjectionSwitchesRowsExpandedEnd + 2
    ''' <summary>
    ''' Shrunk end is start + 1, so a collapsed periods band still shows two rows (38 and 39), as
    ''' group totals does with 64 and 65.
    ''' </summary>
    Dim PeriodRowsShrunkEnd As Integer = PeriodRowsStart + 1
    Dim PeriodRowsExpandedEnd As Integer = PeriodRowsStart + 17
    Dim PeriodsExpanded As Boolean = True

    Dim PeriodEnvRowsStart As Integer = PeriodRowsExpandedEnd + 2
    Dim PeriodEnvRowsShrunkEnd As Integer = PeriodEnvRowsStart
    Dim PeriodEnvRowsExpandedEnd As Integer = PeriodEnvRowsStart + 5
    Dim PeriodEnvExpanded As Boolean = True

    Dim GroupTotalsRowsStart As Integer = PeriodEnvRowsExpandedEnd + 2
    Dim GroupTotalsRowsShrunkEnd As Integer = GroupTotalsRowsStart + 1
    Dim GroupTotalsRowsExpandedEnd As Integer = GroupTotalsRowsStart + 34
    Dim GroupTotalsExpanded As Boolean = True

    Dim DesiredWeightRowsStart As Integer = GroupTotalsRowsExpandedEnd + 2
    Dim DesiredWeightRowsShrunkEnd As Integer = DesiredWeightRowsStart
    Dim DesiredWeightRowsExpandedEnd As Integer = DesiredWeightRowsStart + 6
    Dim DesiredWeightExpanded As Boolean = True

    ' define cell row and column indexes as needed by the code
    Dim GrpTtlsSmallCrncyPadding As CellPadding
    Dim GrpTtlsLargeCrncyPadding As CellPadding
    ''' <summary>
    ''' These row indexes have no initializer, so each is 0 until assigned.
    ''' </summary>
    Dim GrpTtlsSmallCrncyRowStart As Integer
    Dim GrpTtlsLargeCrncyRowStart As Integer
    Dim GrpTtlsTotalSaleRow As Integer
    Dim AMTSDMIBiasAdjRow As Integer
    Dim ManualDMIAdjRow As Integer
    Dim DesiredWeightRowA As Integer
    Dim DesiredWeightRowB As Integer

    Dim DMIAdjChkBoxLeftPadding As Integer = 40

    ''' <summary>
    ''' Column 0 is ExpandButtonsCol, so group and period columns begin at 1, and start equal to end
    ''' means one column.
    ''' </summary>
    Dim CGColsStart As Integer = 1
    Dim CGColsEnd As Integer = 1

    Dim PeriodColsStart As Integer = 1
    Dim PeriodColsEnd As Integer = 1

    ''' <summary>
    ''' Declared without As, these fields are typed Object, so member calls on them are late-bound;
    ''' each band gets its own ButtonCellType instance.
    ''' </summary>
    Dim btnExpandGroupsCT = New ButtonCellType
    Dim btnExpandEconomicsCT = New ButtonCellType
    Dim btnExpandProjectionSwitchesCT = New ButtonCellType
    Dim btnExpandPeriodsCT = New ButtonCellType
    Dim btnExpandPeriodEnvsCT = New ButtonCellType
    Dim btnExpandGroupTotalsCT = New ButtonCellType
    Dim btnExpandDesiredWeightCT = New ButtonCellType
    Dim GroupFeedsComboCT As New ComboBoxCellType

    Dim ExpandButtonsCol As Integer = 0

    Dim RowHeaderCol0Width As Integer = 190
    Dim RowHeaderCol1Width As Integer = 95

    Dim FormDefaultHeight As Integer = 475
    Dim FormDefaultWidth As Integer = 1150

    Dim MaxColCount As Integer = 20
    ''' <summary>
    ''' 107 rows give indexes 0 to 106, which covers the desired weight band ending at row 106. If
    ''' any band above grows, this count has to grow with it.
    ''' </summary>
    Dim MaxRowCount As Integer = 107

    ''' <summary>
    ''' The setting is read once per form instance, so a later change to it does not reach a form
    ''' that is already open.
    ''' </summary>
    Dim CellHighlightBackColor As Color = My.Settings.CellHighlightBackgroundColor

    Public Property RefreshWht As Integer = 0

    Dim RequeryDelayInMilliSec As Long = 501 ' number of milliseconds before requerying combos which results in pre-selection

    Dim SelectedGroup As clsCattleGroup

    ''' <summary>
    ''' Field initializers run in declaration order, so CurrentCG already holds its placeholder
    ''' group here, and Now() records the time the form object is created.
    ''' </summary>
    Dim ProfitProjections As New clsProfitProjections(CurrentCG, "Test Profit Projections", Now())

    ' For Highlighting the currentCellholder when columns or rows are selected.................
    Dim NeedsReDrawCattleGroups As Boolean
    Dim NeedsReDrawFeedUse As Boolean
    Dim NeedsReDrawProfitSummary As Boolean
    Dim NeedsReDrawProfitProjections As Boolean
    Dim NeedsReDrawPeriodCosts As Boolean
    Dim HoldVal As Object
    ' End Highlighting currentcell highlighter.............

    Dim UndoLastCellEdit As Boolean = False
    Dim NotReachedStr As String = "Not Reached"

    ''' <summary>
    ''' These cell types are created once per form and can be shared by many cells.
    ''' </summary>
    Dim CultureDateCT As New DateTimeCellType()
    Dim CultureDecimal2CT As New NumberCellType()

    ''' <summary>
    ''' Field initializers run before this body, so InitializeComponent sees every row and column
    ''' value above already computed.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub
End Class
