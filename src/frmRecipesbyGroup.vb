' Holds the field declarations, disposal and constructor for a form built around a FarPoint
' spreadsheet, a tool strip of period commands and combo boxes for environment, economics and
' cattle group. Integer fields lay out the grid in vertical blocks: group totals, periods, recipes
' and period environment. Each block has a start row, a shrunk end, an expanded end and a Boolean
' that records which end applies. Later rows are derived from earlier ones, so resizing one block
' moves every block below it. The constructor builds the controls before any other member can use
' them.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Imports System.Net.Mail
Imports System.Text.RegularExpressions
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRecipesbyGroup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Owned components are released only on an explicit Dispose call, never from the
            ' finalizer path where disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets event handlers bind to them through Handles clauses,
    ''' and rebinds those handlers if a field is reassigned.
    ''' </summary>
    Friend WithEvents fpsSimulation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnOpenEnvironment As System.Windows.Forms.Button
    Friend WithEvents btnOpenEconomics As System.Windows.Forms.Button
    Friend WithEvents btnOpenCattleGroup As System.Windows.Forms.Button
    Friend WithEvents lblEnvironmentCombo As Label
    Friend WithEvents comboEnvironment As ComboBox
    Friend WithEvents lblEconomicsCombo As Label
    Friend WithEvents comboEconomics As ComboBox
    Friend WithEvents lblCattleGroupCombo As Label
    Friend WithEvents comboCattleGroup As ComboBox
    Friend WithEvents ToolStrip As ToolStrip
    Friend WithEvents TSSBDeletePeriod As ToolStripSplitButton
    Friend WithEvents TSBCreatePeriod As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSSBRenamePeriod As ToolStripSplitButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TSSBCopyPeriod As ToolStripSplitButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TSSBCutPeriod As ToolStripSplitButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents TSBPastePeriod As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents CheckBoxCascadeUpdatePeriods As CheckBox
    Friend WithEvents cboEnvironment As ComboBox
    Friend WithEvents TSBDaySteps As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents btnRunProjections As Button
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents TSSBPrint As ToolStripSplitButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents TLPSimulations As TableLayoutPanel


#Region "Display Variable Declaration and Setup"

    Private FormShown As Boolean = False
    Private FormIsClosing As Boolean = False
    Private FormIsReLoading As Boolean = False
    Private CattleGroupBeingRenamed As Boolean = False
    Private SelectorCombosBeingUpdated As Boolean = False
    Private CattleGroupsCount As Integer
    Private EconTemplatesCount As Integer
    Private EnvTemplatesCount As Integer
    ''' <summary>
    ''' Both fields start as named placeholder objects rather than Nothing, so code that reads them
    ''' before a real group or period is chosen still finds an object.
    ''' </summary>
    Private CurrentCG As clsCattleGroup = New clsCattleGroup("Empty Current Cattle Group", DefaultDate)
    Private CopiedPeriod As clsPeriods = New clsPeriods("Empty Copied Period", DefaultDate)

    Private GroupTotalsRowsStart As Integer = 0
    ''' <summary>
    ''' Field initializers run in declaration order, so these derived values depend on this order.
    ''' With the starting values, the group totals span rows 0 to 24, periods start at 26 and end at
    ''' 27 or 43, and period environment starts at 45 and ends at 45 or 50. A derived field moved
    ''' above its source would read 0.
    ''' </summary>
    Private GroupTotalsRowsShrunkEnd As Integer = GroupTotalsRowsStart + 0
    Private GroupTotalsRowsExpandedEnd As Integer = GroupTotalsRowsStart + 24
    Private GroupTotalsExpanded As Boolean = True
    Private ManualDMIAdjRow As Integer
    Private PeriodRowsStart As Integer = GroupTotalsRowsExpandedEnd + 2
    Private PeriodRowsShrunkEnd As Integer = PeriodRowsStart + 1
    Private PeriodRowsExpandedEnd As Integer = PeriodRowsStart + 17
    Private PeriodsExpanded As Boolean = True
    Private PeriodColsStart As Integer = 1
    Private PeriodColsEnd As Integer = 1
    ''' <summary>
    ''' Starting values only. SetupFpSpread places the recipe rows between the period block and
    ''' the conditions, outside the period block, so fpsSimulation_Change sends their edits to
    ''' RecipeDataChanged; the period end and conditions rows move with them.
    ''' </summary>
    Private RecipeRowsStart As Integer = PeriodRowsStart + 8
    ''' <summary>
    ''' With PeriodRowsStart at 26, the recipe block starts at 34 and ends at 34 when shrunk or 42
    ''' when expanded, and it begins shrunk.
    ''' </summary>
    Private RecipeRowsShrunkEnd As Integer = RecipeRowsStart + 0
    Private RecipeRowsExpandedEnd As Integer = RecipeRowsStart + 8
    Private RecipesExpanded As Boolean = False
    Private GrpFeeds As New List(Of clsPeriodFeeds)
    Private GrpProFeedIDs As New List(Of String)
    Private PeriodEnvRowsStart As Integer = PeriodRowsExpandedEnd + 2
    Private PeriodEnvRowsShrunkEnd As Integer = PeriodEnvRowsStart
    Private PeriodEnvRowsExpandedEnd As Integer = PeriodEnvRowsStart + 5
    Private PeriodEnvExpanded As Boolean = True

    ''' <summary>
    ''' These are ordinary mutable fields, not constants, so any code in the class can change them
    ''' at run time.
    ''' </summary>
    Private MinColCount As Integer = 6
    Private MaxColCount As Integer = 15
    Private MaxRowCount As Integer = 63
    Private MaxColCountWithoutPeriods As Integer = 2
    Private MaxRowCountWithoutFeeds As Integer = 53
    Private FormDefaultHeight As Integer = 475
    Private FormDefaultWidth As Integer = 1150
    Private RowHeaderCol0Width As Integer = 180
    Private RowHeaderCol1Width As Integer = 85
    ''' <summary>
    ''' The cell types are typed as Object, so using their ButtonCellType members needs a cast or
    ''' late binding.
    ''' </summary>
    Private btnExpandGroupCT As Object = New ButtonCellType
    Private btnExpandPeriodsCT As Object = New ButtonCellType
    Private btnExpandRecipesCT As Object = New ButtonCellType
    Private btnExpandPeriodEnvsCT As Object = New ButtonCellType
    Private ExpandButtonsCol As Integer = 0

    Public Property RefreshWht As Integer = 0
    Private HoldVal As Object
    Private UndoLastCellEdit As Boolean = False

#End Region

    ''' <summary>
    ''' The declared controls are Nothing until InitializeComponent runs, so nothing should touch
    ''' them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
