' Declares the state behind a form that lists feeds in a FarPoint spreadsheet and lets the user
' tick feeds and nutrients, run an analysis with a button, and read back intercept, slopes,
' R-squared, observations and notes in text boxes. Data-bound sources and table adapters supply
' economics and environment lists. Paired Current/Previous fields track the selected row, column,
' feed and recipe as the user moves around the grid. Boolean flags record whether the form is
' shown, closing, auto-sorting or repopulating list controls.
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFeedPricing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB runs the field initializers below before InitializeComponent, so those defaults already
    ''' exist when the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True,
            ' and only if one was created.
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
    ''' The SheetView holds the rows and columns that the FpSpread control displays.
    ''' </summary>
    Friend WithEvents fpsvFeeds As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsFeeds As FarPoint.Win.Spread.FpSpread
    Friend WithEvents EconomicsIDListBindingSource As BindingSource
    Friend WithEvents EconomicsIDListTableAdapter As _JALNENEX_FeedlotDataSetTableAdapters.EconomicsIDListTableAdapter
    Friend WithEvents EnvironmentListBindingSource As BindingSource
    Friend WithEvents EnvironmentListTableAdapter As _JALNENEX_FeedlotDataSetTableAdapters.EnvironmentListTableAdapter
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblFeedsSelector As Label
    Friend WithEvents TLPFeedPriceAnalysis As TableLayoutPanel
    Friend WithEvents lblRSquared As Label
    Friend WithEvents lblNutrientsSelector As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents lblIntercept As Label
    Friend WithEvents txtIntercept As TextBox
    Friend WithEvents lblNotes As Label
    Friend WithEvents lblDateLastEdited As Label
    Friend WithEvents txtDateLastEdited As TextBox
    Friend WithEvents btnAnalyzeFeeds As Button
    Friend WithEvents clbNutrientsSelector As CheckedListBox
    Friend WithEvents clbFeedsSelector As CheckedListBox
    Friend WithEvents TLPFeedPriceAnalysisResults As TableLayoutPanel
    Friend WithEvents lblSlopes As Label
    Friend WithEvents txtRSquared As TextBox
    Friend WithEvents lblFeedPriceAnalysisResults As Label
    Friend WithEvents lblObservations As Label
    Friend WithEvents txtObservations As TextBox
    Friend WithEvents txtSlopes As TextBox
    Friend WithEvents lblFeedDetails As Label

    'variables set when form loads
    Dim FormShown As Boolean = False
    Dim FormIsClosing As Boolean = False
    Dim CattleGroupBeingRenamed As Boolean = False
    Dim PopulatingComboBox As Boolean = False
    Dim PopulatingCLB As Boolean = False
    Dim RecipesCount As Integer
    Dim FeedsListChanging As Boolean = False
    Dim CopiedRecipe As clsRecipe
    ''' <summary>
    ''' Both current items start as placeholder objects, not Nothing, so they can be read before any
    ''' row is picked.
    ''' </summary>
    Dim CurrentRecipe As New clsRecipe("Empty Feed", "")
    Dim PreviousRecipe As clsRecipe
    ''' <summary>
    ''' The grid position starts at row 0, column 3, and the matching tag starts at "FeedName".
    ''' </summary>
    Dim CurrentRow As Integer = 0
    Dim PreviousRow As Integer = 0
    Dim CurrentCol As Integer = 3
    Dim PreviousCol As Integer = 3
    Dim PreviousColTag As String = "FeedName"
    Dim CurrentColTag As String = "FeedName"
    Dim CopiedFeed As clsFeed
    Dim CurrentFeed As New clsFeed("Empty Feed", "JALNENEX", "00000", "JALNENEX")
    Dim PreviousFeed As clsFeed
    Dim PreviousProFeedID As String
    Dim CurrentProFeedID As String
    Dim CurrentFeeds As List(Of clsFeed)
    Dim PreviousFeeds As List(Of clsFeed)

    'Integers used to set the beginning and end of feeds rows and columns
    Dim FeedRowsStart As Integer = 0
    ''' <summary>
    ''' Columns 0 to 3 hold the select, delete, edit and print buttons. Feed data therefore begins
    ''' at column 4, which equals the number of button columns, and ends at column 60.
    ''' </summary>
    Dim SelectFeedCol As Integer = 0
    Dim DeleteFeedCol As Integer = 1
    Dim EditFeedCol As Integer = 2
    Dim PrintFeedCol As Integer = 3
    Dim FeedColsStart As Integer = 4
    Dim FeedColsEnd As Integer = 60
    ''' <summary>
    ''' These column indexes have no initializer, so they are 0 until something assigns them.
    ''' </summary>
    Dim FeedNameColNum As Integer
    Dim LastEditedByColNum As Integer
    Dim LastUpdateColNum As Integer
    Dim PriceLastUpdateColNum As Integer
    Dim L1_per_TDN_1XColNum As Integer
    Dim FeedAnalysisStartColNum As Integer
    Dim SourceColNum As Integer
    Dim SourceIDColNum As Integer
    Dim Mill_IDColNum As Integer
    Dim RowHeaderCol0Width As Integer = 175
    Dim RowHeaderCol1Width As Integer = 70
    Dim FormDefaultHeight As Integer = 475
    Dim FormDefaultWidth As Integer = 1150
    ''' <summary>
    ''' The column cap of 66 is above FeedColsEnd. That leaves room for columns past the last feed
    ''' data column.
    ''' </summary>
    Dim MaxColCount As Integer = 66
    Dim MaxRowCount As Integer = 15

    ''' <summary>
    ''' The button cell types are typed as Object, so any member used through these fields is
    ''' late-bound.
    ''' </summary>
    Dim btnAddFeedCT As Object = New FarPoint.Win.Spread.CellType.ButtonCellType
    Dim btnDeleteFeedCT As Object = New FarPoint.Win.Spread.CellType.ButtonCellType
    Dim btnEditFeedCT As Object = New FarPoint.Win.Spread.CellType.ButtonCellType
    Dim btnPrintFeedCT As Object = New FarPoint.Win.Spread.CellType.ButtonCellType
    Dim LastKeyCharPressed As Char
    ''' <summary>
    ''' AutoSortCalledByCode tells sorts started from code apart from sorts the user starts. Sorting
    ''' starts on column 3, ascending.
    ''' </summary>
    Dim AutoSortCalledByCode As Boolean = False
    Dim SpreadIsAutoSorting As Boolean = False
    Dim AutoSortColNum As Integer = 3
    Dim AutoSortAscending As Boolean = True

    Private LastCellClickedType As ClickedCellType

    Public Property RefreshWht As Integer = 0

    Dim SelectedNutrients As New List(Of String)
    Dim SelectedFeedTypes As New List(Of String)
    Dim FeedPricing As clsFeedPricing
    Dim FeedPricingTags As New List(Of String)
    ''' <summary>
    ''' SelectedFeeds is Nothing until an array is allocated. SelectedFeedsCount is a Long, not an
    ''' Integer.
    ''' </summary>
    Dim SelectedFeeds As Boolean()
    Dim SelectedFeedsCount As Long
    Dim ButtonsAlreadyHandled As Boolean = False

End Class
