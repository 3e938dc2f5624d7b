' Lets the user search feed databases for feeds and import a chosen set into the farm. SetUp
' formats both grids, fills the type and feedbank filters, and runs Set_Up_Available_Feeds. That
' method opens each checked feedbank through OleDb, queries its Feeds table with the current
' filters and rebuilds the available grid; filter changes rerun the same search. Clicking Select
' adds a FeedInfo to selFeeds through Select_Available_Feed, Set_Up_Selected_Feeds redraws the
' selected grid from that list, and Remove takes the item out and gives the row its Select button
' back. Both grids end their real rows with a "Last Row" tag that the padding and the scans rely
' on, and SettingUp mutes the filter handlers while code changes controls. Import passes selFeeds
' to Action__Transfer_Feeds and flags open screens for reload, and window size, location and state
' are restored from settings on load and saved on close.
Imports System.Data.OleDb
Imports JALNENEX.Feedlot.modEnums

Public Class frmImportFeeds
    Dim holdVal As Object
    ''' <summary>
    ''' True while code fills controls, during SetUp and during removal of corrupted feedbanks, so
    ''' the filter handlers return at once instead of starting a search for each programmatic
    ''' change.
    ''' </summary>
    Dim SettingUp As Boolean
    ''' <summary>
    ''' Row and column of the last click in either grid, written by both CellClick handlers; selRow
    ''' is used to scroll the just-selected row back into view.
    ''' </summary>
    Private selRow As Integer
    Private selCol As Integer
    ''' <summary>
    ''' Set on each mouse press over fpAvailableFeeds; while it is True, both CellClick handlers do
    ''' nothing. fpSelectedFeeds has no MouseDown handler here, so its CellClick sees the value left
    ''' by the last press on the available grid.
    ''' </summary>
    Private rtMouseBtn As Boolean = False
    ''' <summary>
    ''' List order is the row order of fpSelectedFeeds when it is rebuilt, so any
    ''' change to this list has to be followed by Set_Up_Selected_Feeds.
    ''' </summary>
    Dim selFeeds As List(Of FeedInfo)
    Private FLsCheckState As ArrayList
    ''' <summary>
    ''' Cleared at the start of each available-feeds rebuild and shown by the Shown handler only
    ''' when not empty, with SetUpMsgHeader as the title.
    ''' </summary>
    Private SetUpMsg As String = ""
    Private SetUpMsgHeader As String = ""
    Private noWrap As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
    ''' <summary>
    ''' Library file in the application directory. ViewFeedInfo uses this path, while
    ''' Set_Up_Available_Feeds builds the same path inline, so the two must change together.
    ''' </summary>
    Private JALNENEX_FL_Path_and_Name As String = My.Application.Info.DirectoryPath & "\JALNENEX Feed Library.mdb"
    ''' <summary>
    ''' Password passed to every feed database opened here, both in the connection string and to
    ''' Get_Feed_From_Feedbank.
    ''' </summary>
    Private FL_PWD As String = Feedbanks_PWD
    ''' <summary>
    ''' Names from Get_Feedbanks_List, loaded once in SetUp; the checked list box is filled from
    ''' them, and the file opened for each checked item is chosen from its text.
    ''' </summary>
    Private Feedbanks As List(Of String)
    ''' <summary>
    ''' Cell types shared by all rows: btnSelectFeed marks a row that can still be added and
    ''' blankBtn a row already in selFeeds; the click handler and ButtonClicked swap column 0
    ''' between the two.
    ''' </summary>
    Private btnSelectFeed As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
    Private blankBtn As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
    Private txtCell As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
    ''' <summary>
    ''' RecipesOverwritten and FeedsTransferred are set from the last import's counts and read by
    ''' SetRelatedFormsRefreshStatus, which therefore has to run after they are set.
    ''' </summary>
    Private RecipesOverwritten As Boolean = False
    Private FeedsTransferred As Boolean = False
    ''' <summary>
    ''' Index of the tlpPanel row that holds the progress bar; setting that row's height to 0 hides
    ''' the bar.
    ''' </summary>
    Private tlpProgressBarRowNum As Integer = 3
    ''' <summary>
    ''' Number of rows read by the last search. It drops when a click adds a feed to selFeeds and
    ''' rises when a removed feed is found in the grid; the available grid's CellClick ignores
    ''' clicks while it is zero or less, which covers the padded empty grid.
    ''' </summary>
    Private AvailFeedsCount As Integer = 0
    ''' <summary>
    ''' Fallback size, used when the saved size is too small or zero and when a saved maximized
    ''' state is restored as normal.
    ''' </summary>
    Private FormDefaultHeight As Integer = 475
    Private FormDefaultWidth As Integer = 1150

    Private Sub frmImportFeeds_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUp()
    End Sub

    ''' <summary>
    ''' Order matters here: both grids are formatted (which resets them) before they are filled, and
    ''' selFeeds must exist before Set_Up_Available_Feeds, because Fd_Selected reads its Count. The
    ''' search runs once at the end rather than from the filter handlers, which SettingUp mutes.
    ''' </summary>
    Public Sub SetUp()
        SettingUp = True

        ' The status label's colour is kept so it can be put back once loading ends; meanwhile the
        ' khaki label shows the loading text.
        Dim CurrSBColor As System.Drawing.Color = FormMain.TSSLabelMain.BackColor
        FormMain.TSSLabelMain.Text = RM.GetString("Loading Import Feeds Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki

        Me.Font = My.Settings.ProgramFont

        ' Size, location and state come from settings before any grid layout is done.
        SetupFormSizeLocState()

        fpAvailableFeeds.InterfaceRenderer = ei

        fpSelectedFeeds.InterfaceRenderer = ei

        btnSelectFeed.TwoState = False
        btnSelectFeed.Text = "Select"

        blankBtn.TwoState = False
        blankBtn.Text = " "

        Format_Available_Feeds_Spread()

        selFeeds = New List(Of FeedInfo)

        txtSearchFor.Text = ""

        ' The first item is the ALL choice. Set_Up_Available_Feeds drops the FeedType filter when
        ' CultureNeutralVal of the box text returns "ALL"; for any other item, that value becomes
        ' the FeedType parameter.
        With cboFeedType.Items
            .Clear()
            .Add(RM.GetString("ALL"))
            .Add(RM.GetString("Additive"))
            .Add(RM.GetString("Amino Acid"))
            .Add(RM.GetString("Animal Protein"))
            .Add(RM.GetString("Commercial Fat"))
            .Add(RM.GetString("Commercial Min/Vit"))
            .Add(RM.GetString("Commercial Protein"))
            .Add(RM.GetString("Energy"))
            .Add(RM.GetString("Fat"))
            .Add(RM.GetString("Grain Type Forage"))
            .Add(RM.GetString("Hay Crop Forage"))
            .Add(RM.GetString("Min/Vit"))
            .Add(RM.GetString("Plant Protein"))
            .Add(RM.GetString("Calf Liquid Feed"))
            .Add(RM.GetString("Tropical Energy"))
            .Add(RM.GetString("Tropical Grain Forage"))
            .Add(RM.GetString("Tropical Hay Crop Forage"))
            .Add(RM.GetString("Tropical Protein"))
            .Add(RM.GetString("Composite"))
        End With

        ' Raises SelectedIndexChanged, which returns at once because SettingUp is True.
        cboFeedType.SelectedIndex = 0

        'Get list of available feedbanks
        Feedbanks = Get_Feedbanks_List()
        ' The list box is rebuilt from Feedbanks in order; if the list is empty the box stays
        ' empty, and the search then finds no feeds.
        With clbFeedLocations.Items
            .Clear()
            If Feedbanks.Count > 0 Then
                For i As Integer = 0 To Feedbanks.Count - 1
                    .Add(Feedbanks.Item(i))
                Next
            End If
        End With


        ' Only the item whose text equals the literal tested below takes its check from the saved
        ' setting; every other item starts unchecked, so a freshly opened screen searches at most
        ' that one.
        For i As Integer = 0 To clbFeedLocations.Items.Count - 1
            If clbFeedLocations.Items(i).ToString = "JALNENEX Feeds" Then
                If My.Settings.Import_Feeds_JALNENEX_Library_Selected = True Then
                    clbFeedLocations.SetItemChecked(i, True)
                Else
                    clbFeedLocations.SetItemChecked(i, False)
                End If
            Else
                clbFeedLocations.SetItemChecked(i, False)
            End If
        Next

        'Set up tool tips
        Me.Text = RM.GetString("Import Feeds to Feedlot")
        lblSearchFor.Text = RM.GetString("Search For")
        ToolTip1.SetToolTip(lblSearchFor, RM.GetString("Enter text to search for"))
        ToolTip1.SetToolTip(txtSearchFor, RM.GetString("Enter text to search for"))

        lblFeedType.Text = RM.GetString("Feed Type")
        ToolTip1.SetToolTip(lblFeedType, RM.GetString("Select Feed Type to search for"))
        ToolTip1.SetToolTip(cboFeedType, RM.GetString("Select Feed Type to search for"))

        lblSearchIn.Text = RM.GetString("Feedbanks to Search In")
        ToolTip1.SetToolTip(lblSearchIn, RM.GetString("Select Feedbanks to search in"))
        ToolTip1.SetToolTip(clbFeedLocations, RM.GetString("Select Feedbanks to search in"))

        lblAvailableFeeds.Text = RM.GetString("Available Feeds") & " (" & AvailFeedsCount & ")"
        lblSelectedFeeds.Text = RM.GetString("Selected Feeds") & " (" & selFeeds.Count & ")"

        btnTransferToFarm.Text = RM.GetString("Import Selected Feeds")
        ToolTip1.SetToolTip(btnTransferToFarm, RM.GetString("Begin importing the Selected Feeds to the Feedlot.  Will check for duplicates."))
        btnClearSelectedFeeds.Text = RM.GetString("Clear Selected Feeds")
        ToolTip1.SetToolTip(btnClearSelectedFeeds, RM.GetString("Clear Selected Feeds"))
        btnCancel.Text = RM.GetString("Close")
        ToolTip1.SetToolTip(btnCancel, RM.GetString("Close the screen without further action"))

        ToolTip1.SetToolTip(fpAvailableFeeds, RM.GetString("Click 'Select' button to add a Feed to the Selected Feeds sheet.  Click the Feed Name to show Feed Details."))
        ToolTip1.SetToolTip(fpSelectedFeeds, RM.GetString("Click 'Remove' button to remove a Feed from the Selected Feeds sheet.  Click  the Feed Name to show Feed Details."))

        'Hide bottom progress bar
        tlpPanel.RowStyles(tlpProgressBarRowNum).Height = 0
        lblFeedType.ForeColor = Color.Black
        lblSearchFor.ForeColor = Color.Black
        lblSearchIn.ForeColor = Color.Black
        lblSelectedFeeds.ForeColor = Color.Black
        lblAvailableFeeds.ForeColor = Color.Black
        clbFeedLocations.ForeColor = SystemColors.WindowText

        ' Fills the available grid from the checked feedbanks; with none checked, it shows only
        ' the empty, padded grid.
        Set_Up_Available_Feeds()
        Format_Selected_Feeds_Spread()
        Set_Up_Selected_Feeds()

        FormMain.TSSLabelMain.BackColor = CurrSBColor
        FormMain.TSSLabelMain.Text = ""

        SettingUp = False
    End Sub
    ''' <summary>
    ''' Any change of feed type reruns the whole search across all checked feedbanks.
    ''' </summary>
    Private Sub cboFeedType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFeedType.SelectedIndexChanged

        If SettingUp = True Then Exit Sub
        Set_Up_Available_Feeds()
    End Sub

    ''' <summary>
    ''' Search text is applied only when Enter is pressed; typing alone does not requery.
    ''' </summary>
    Private Sub txtSearchFor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchFor.KeyDown
        If SettingUp = True Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            Set_Up_Available_Feeds()
        End If
    End Sub

    ''' <summary>
    ''' The checked state is read from CheckedItems when the selection changes, then saved before
    ''' the requery.
    ''' </summary>
    Private Sub clbFeedLocations_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbFeedLocations.SelectedIndexChanged
        If SettingUp = True Then Exit Sub
        ' The saved library choice is taken from the "JALNENEX Feeds" item, wherever it stands in the list.
        My.Settings.Import_Feeds_JALNENEX_Library_Selected = clbFeedLocations.CheckedItems.Contains("JALNENEX Feeds")
        My.Settings.Save()
        Set_Up_Available_Feeds()
    End Sub

    ''' <summary>
    ''' Resets fpAvailableFeeds and lays out seven columns: 0 Select button, 1 name, 2 location, 3
    ''' translated feed type, 4 hidden Source, 5 Source ID, 6 Mill ID. Set_Up_Available_Feeds, the
    ''' click handler and ButtonClicked read cells by these indexes, so the layout must stay in step
    ''' with them.
    ''' </summary>
    Public Sub Format_Available_Feeds_Spread()
        Dim noWrap As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        noWrap.WordWrap = False

        ' Reset drops all earlier rows, cell types and styles, so this must run before the grid is
        ' filled, never after.
        fpAvailableFeeds.Reset()
        fpAvailableFeeds.Sheets(0).RowHeader.Visible = False
        fpAvailableFeeds.Sheets(0).ColumnHeader.Visible = False

        fpAvailableFeeds.Sheets(0).ColumnHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

        ' set grid background color to grayed out
        fpAvailableFeeds.Sheets(0).GrayAreaBackColor = System.Drawing.Color.White

        'Set grid properties to my preferred settings
        With fpAvailableFeeds
            'Set the Font to my choice of Fonts in the Settings file
            .Font = My.Settings.ProgramFont
            .EditModeReplace = True
            .EditModePermanent = True
        End With

        'Set the sheet's properties to my preferred settings
        With fpAvailableFeeds.Sheets(0)

            .RowHeader.Visible = False
            .ColumnHeader.Visible = True
            .RowHeader.DefaultStyle.BackColor = Color.WhiteSmoke
            .ColumnHeader.DefaultStyle.BackColor = Color.WhiteSmoke
            .SheetCornerStyle.BackColor = Color.WhiteSmoke

            'set alternating row colors
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor

            'Set the column header's renderer to my customized column header renderer so color spans the entire column and all text appears the same color
            .ColumnHeader.DefaultStyle.Renderer = ecr

            ' set grid background color to grayed out
            .GrayAreaBackColor = System.Drawing.Color.White

            'Start out by setting the Rows to 0 so that no unused allocated rows hang around
            .Rows.Count = 0
            ' The column count must be set before the header labels below; column 0 gets no label
            ' because it holds buttons.
            .Columns.Count = 7
            .ColumnHeader.Columns(1).Label = RM.GetString("Feed Name")
            .ColumnHeader.Columns(2).Label = RM.GetString("Feed Location")
            .ColumnHeader.Columns(3).Label = RM.GetString("Feed Type")
            .ColumnHeader.Columns(4).Label = ""
            .ColumnHeader.Columns(5).Label = RM.GetString("Source ID")
            .ColumnHeader.Columns(6).Label = RM.GetString("Mill ID")

            For i As Integer = 0 To 6
                .Columns(i).ShowSortIndicator = False
                .Columns(i).AllowAutoSort = True
                .Columns(i).CellType = noWrap
            Next
            ' Column 4 stays in the model although hidden, because the click handler reads Source
            ' from it to identify a feed.
            .Columns(4).Visible = False
            .Columns(5).Visible = True
            .Columns(6).Visible = True

            'Add columns which can NOT be autosorted
            .SetColumnAllowAutoSort(0, False)
            'Add columns which CAN be autosorted
            For i As Integer = 1 To 6
                .SetColumnAllowAutoSort(i, True)
            Next

            ''Make sure ColumnHeaderAutoText is set to "Blank" so NO AUTOMATIC COLUMN CAPTIONS APPEAR IN THE SPREAD!!!!!!!!!!!!!!!!!

        End With
        ' Buttons are drawn in every row at all times, not only when a cell is active.
        fpAvailableFeeds.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.Always
        ' No horizontal scrollbar; column widths are set in Set_Up_Available_Feeds instead.
        fpAvailableFeeds.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        With fpAvailableFeeds
            'Set the TabStrip Policy back to default "AsNeeded"
            .TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.AsNeeded

            'AUTO SORT COLUMN WORK
            For i As Integer = 1 To 6
                .Sheets(0).SetColumnAllowAutoSort(i, True)
                With .Sheets(0).Columns(i)
                    .AllowAutoSort = True
                End With
            Next
            'END AUTO SORT COLUMN WORK
        End With

    End Sub
    ''' <summary>
    ''' Same layout steps as the available grid, with six columns: 0 Remove button, 1 name, 2
    ''' location, then Source, Source ID and Mill ID hidden in 3 to 5. ButtonClicked and CellClick
    ''' read those hidden cells to find the matching selFeeds item and available row.
    ''' </summary>
    Public Sub Format_Selected_Feeds_Spread()
        Dim noWrap As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        noWrap.WordWrap = False

        fpSelectedFeeds.Reset()
        fpSelectedFeeds.Sheets(0).RowHeader.Visible = False
        fpSelectedFeeds.Sheets(0).ColumnHeader.Visible = False

        'Set grid properties to my preferred settings
        With fpSelectedFeeds
            'Set the Font to my choice of Fonts in the Settings file
            .Font = My.Settings.ProgramFont
            .EditModeReplace = True
            .EditModePermanent = True
        End With

        fpSelectedFeeds.Sheets(0).ColumnHeaderAutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

        ' set grid background color to grayed out
        fpSelectedFeeds.Sheets(0).GrayAreaBackColor = System.Drawing.Color.White

        With fpSelectedFeeds.Sheets(0)

            .RowHeader.Visible = False
            .ColumnHeader.Visible = True
            .RowHeader.DefaultStyle.BackColor = Color.WhiteSmoke
            .ColumnHeader.DefaultStyle.BackColor = Color.WhiteSmoke
            .SheetCornerStyle.BackColor = Color.WhiteSmoke

            'set alternating row colors
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor

            'Set the column header's renderer to my customized column header renderer so color spans the entire column and all text appears the same color
            .ColumnHeader.DefaultStyle.Renderer = ecr

            ' set grid background color to grayed out
            .GrayAreaBackColor = System.Drawing.Color.White

            'Start out by setting the Rows to 0 so that no unused allocated rows hang around
            .Rows.Count = 0
            ' Only columns 0 to 2 get labels and the no-wrap cell type; columns 3 to 5 are hidden
            ' data columns.
            .Columns.Count = 6
            .ColumnHeader.Columns(1).Label = RM.GetString("Feed Name")
            .ColumnHeader.Columns(2).Label = RM.GetString("Feed Location")

            For i As Integer = 0 To 2
                .Columns(i).ShowSortIndicator = False
                .Columns(i).AllowAutoSort = True
                .Columns(i).CellType = noWrap
            Next

            .Columns(3).Visible = False
            .Columns(4).Visible = False
            .Columns(5).Visible = False

            'Add columns which can NOT be autosorted
            .SetColumnAllowAutoSort(0, False)

            'Add columns which CAN be autosorted
            For i As Integer = 1 To 2
                .SetColumnAllowAutoSort(i, True)
            Next

            ''Make sure ColumnHeaderAutoText is set to "Blank" so NO AUTOMATIC COLUMN CAPTIONS APPEAR IN THE SPREAD!!!!!!!!!!!!!!!!!

        End With
        fpSelectedFeeds.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.Always
        fpSelectedFeeds.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        With fpSelectedFeeds
            'Set the TabStrip Policy back to default "AsNeeded"
            .TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.AsNeeded

            'AUTO SORT COLUMN WORK
            For i As Integer = 1 To 2
                .Sheets(0).SetColumnAllowAutoSort(i, True)
                With .Sheets(0).Columns(i)
                    .AllowAutoSort = True
                End With
            Next
            'END AUTO SORT COLUMN WORK
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds fpAvailableFeeds from scratch. Each checked feedbank is opened and queried with the
    ''' current type and text filters, and its rows are appended to parallel lists; the grid is then
    ''' refilled, sized and padded, and the count label is updated. Feedbanks that cannot be queried
    ''' are reported once and taken out of the list box.
    ''' </summary>
    Public Sub Set_Up_Available_Feeds()
        Dim cSQL As String
        Dim cmd As OleDbCommand
        Dim rsRead As OleDbDataReader
        Dim tName As String
        Dim tSource As String
        Dim tSourceID As String
        Dim tMill_ID As String
        Dim tFeedType As String
        Dim tFeedID As String

        ' Parallel lists: index i in each list describes the same feed row, so they must always be
        ' appended together.
        Dim List_FeedNames As List(Of String) = New List(Of String)
        Dim List_Sources As List(Of String) = New List(Of String)
        Dim List_SourceIDs As List(Of String) = New List(Of String)
        Dim List_Mill_IDs As List(Of String) = New List(Of String)
        Dim List_FeedLocations As List(Of String) = New List(Of String)
        Dim List_FeedTypes As List(Of String) = New List(Of String)
        Dim List_FeedIDs As List(Of String) = New List(Of String)
        Dim List_CorruptedFBs As List(Of String) = New List(Of String)

        Dim i As Integer, Findx As Integer
        Dim repMSG As String

        Findx = -1 'This is just an index of the current feed number in the list that will be used to create the spread
        SetUpMsg = ""
        SetUpMsgHeader = ""
        Me.Cursor = Cursors.WaitCursor

        ' The filter controls and the grid are disabled during the query, so no event can start a
        ' second rebuild part way through.
        txtSearchFor.Enabled = False
        cboFeedType.Enabled = False
        clbFeedLocations.Enabled = False
        fpAvailableFeeds.Enabled = False

        'Look thru each feedbank for feeds
        i = -1
        Dim sTmp As String
        Dim db_provider, db_source As String
        Dim CN As OleDbConnection
        ' Results are appended feedbank by feedbank in CheckedItems order. Each query sorts by
        ' SourceID, so the grid is sorted within each feedbank but not across them.
        If clbFeedLocations.CheckedItems.Count > 0 Then
            For j As Integer = 0 To clbFeedLocations.CheckedItems.Count - 1
                'DB
                sTmp = clbFeedLocations.CheckedItems.Item(j)
                ' The library item maps to the .mdb file in the application directory; any other
                ' item maps to its own name plus the feedbank extension inside
                ' Feedbanks_Folder_Path.
                If sTmp = "JALNENEX Feed Library" Then  'Then need to access the JALNENEX Feed Library
                    db_source = My.Application.Info.DirectoryPath & "\JALNENEX Feed Library.mdb"
                Else
                    db_source = Feedbanks_Folder_Path & "\" & sTmp & ".jalnenex_feedbank"
                End If

                ' Connection string: the provider part from FL_DB_Provider, then the file path and
                ' the database password.
                db_provider = FL_DB_Provider & _
                        "Data Source=" & db_source & ";Jet OLEDB:Database Password=" & FL_PWD

                'DB_Connection
                CN = Nothing
                Try
                    ' If the constructor throws, CN stays Nothing, so CN.Open below throws as well
                    ' and its message box appears before the feedbank is skipped.
                    CN = New OleDbConnection(db_provider)
                Catch ex As Exception
                    MsgBox("Error setting up OleDbConnection with '" & sTmp & "'")
                End Try
                Try
                    ' A failed Open is only reported here. The feedbank is listed as corrupted
                    ' later, when ExecuteReader on the unopened connection throws.
                    CN.Open()
                Catch ex As Exception
                    MsgBox("Error opening connection")
                End Try
                ' With no connection object (OleDb missing) the feedbank is listed as corrupted.
                If IsNothing(CN) Then List_CorruptedFBs.Add(sTmp) : Continue For
                'END DB

                If Trim(txtSearchFor.Text) = "" Then
                    ' Four query shapes, chosen by whether the trimmed search text is empty and
                    ' whether the type is ALL. Every shape returns the same five columns sorted by
                    ' SourceID.
                    If CultureNeutralVal(cboFeedType.Text) = "ALL" Then
                        cSQL = "SELECT Source, SourceID, FeedName, Mill_ID, FeedType" & _
                               " FROM Feeds" & _
                               " ORDER BY SourceID"
                    Else
                        cSQL = "SELECT Source, SourceID, FeedName, Mill_ID, FeedType" & _
                               " FROM Feeds" & _
                               " WHERE FeedType = ? " & _
                               "ORDER BY SourceID"
                    End If

                Else
                    If CultureNeutralVal(cboFeedType.Text) = "ALL" Then
                        cSQL = "SELECT Source, SourceID, FeedName, Mill_ID, FeedType" & _
                               " FROM Feeds" & _
                               " WHERE ((FeedName LIKE ?) OR (SourceID LIKE ?)) " & _
                               "ORDER BY SourceID"
                    Else
                        cSQL = "SELECT Source, SourceID, FeedName, Mill_ID, FeedType" & _
                               " FROM Feeds" & _
                               " WHERE FeedType = ? " & _
                               " AND ((FeedName LIKE ?) " & _
                                    "OR (SourceID LIKE ?)) " & _
                               "ORDER BY SourceID"
                    End If
                End If

                ' OleDb parameters are positional, so they are added in the order the ? marks
                ' appear: FeedType first when present, then the name pattern, then the SourceID
                ' pattern. The @ names play no part in matching.
                cmd = New OleDbCommand(cSQL, CN)
                If CultureNeutralVal(cboFeedType.Text) <> "ALL" Then
                    cmd.Parameters.AddWithValue("@FeedType", CStr(CultureNeutralVal(cboFeedType.Text)))
                End If
                ' The test trims the text, but the pattern keeps it as typed. The % on both sides
                ' gives a contains-match: "Corn" finds "Cracked Corn" by name, or any SourceID
                ' containing it.
                If Trim(txtSearchFor.Text) <> "" Then
                    cmd.Parameters.AddWithValue("@FeedName", "%" & txtSearchFor.Text & "%")
                    cmd.Parameters.AddWithValue("@SourceID", "%" & txtSearchFor.Text & "%")
                End If
                Try
                    ' A query that throws for any reason puts this feedbank on the corrupted list,
                    ' and the loop moves on to the next one.
                    rsRead = cmd.ExecuteReader()
                Catch ex As Exception
                    List_CorruptedFBs.Add(sTmp)
                    cmd.Dispose()
                    CN.Close()
                    Continue For
                End Try
                ' Each row's key comes from GetFeedID over name, source, SourceID and Mill ID. The
                ' feedbank name is stored alongside it, so rows from different feedbanks stay
                ' apart in Fd_Selected.
                Do While rsRead.Read() = True
                    tName = rsRead("FeedName")
                    tSource = rsRead("Source")
                    tSourceID = rsRead("SourceID")
                    tMill_ID = rsRead("Mill_ID")
                    tFeedType = rsRead("FeedType")
                    tFeedID = GetFeedID(tName, tSource, tSourceID, tMill_ID)
                    List_FeedNames.Add(tName)
                    List_Sources.Add(tSource)
                    List_SourceIDs.Add(tSourceID)
                    List_Mill_IDs.Add(tMill_ID)
                    List_FeedLocations.Add(sTmp)
                    List_FeedTypes.Add(tFeedType)
                    List_FeedIDs.Add(tFeedID)
                Loop
                rsRead.Close()
                cmd.Dispose()
                rsRead = Nothing
                cmd = Nothing
                CN.Close()
            Next
        End If

        ' The grid is cleared, then sized to exactly one row per feed found, before any cells are
        ' written.
        fpAvailableFeeds.Sheets(0).Rows.Count = 0
        If List_FeedNames.Count > 0 Then
            fpAvailableFeeds.Sheets(0).Rows.Count = List_FeedNames.Count
            For i = 0 To List_FeedNames.Count - 1
                With fpAvailableFeeds.Sheets(0)
                    'Make SURE a new row can be added in the spread BEFORE ADDING A ROW - ONLY ADD A ROW WHEN THERE'S AN ACTUAL ROW TO BE ADDED HERE!
                    If .Rows.Count <= Findx + 1 Then
                        .Rows.Add(Findx, 1)
                    End If
                    Findx += 1
                    ' A feed already in selFeeds gets a locked blank button, so it cannot be added
                    ' twice; every other row gets the Select button. The feedbank name is part of
                    ' this check.
                    If Fd_Selected(List_FeedNames.Item(i), List_Sources.Item(i), List_SourceIDs.Item(i), List_Mill_IDs.Item(i), List_FeedLocations.Item(i)) = False Then
                        .Cells(Findx, 0).CellType = btnSelectFeed
                        .Cells(Findx, 0).Value = False
                        .Cells(Findx, 0).Locked = False
                        .Cells(Findx, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    Else
                        .Cells(Findx, 0).CellType = blankBtn
                        .Cells(Findx, 0).Locked = True
                    End If
                    .Cells(Findx, 1).Value = List_FeedNames.Item(i)
                    .Cells(Findx, 1).Locked = True
                    .Cells(Findx, 1).TextIndent = 5
                    .Cells(Findx, 2).Value = List_FeedLocations.Item(i)
                    .Cells(Findx, 2).Locked = True
                    ' The feed type is shown translated through RM; the raw type is not kept in
                    ' the grid.
                    .Cells(Findx, 3).Value = RM.GetString(List_FeedTypes.Item(i))
                    .Cells(Findx, 3).Locked = True
                    .Cells(Findx, 4).Value = List_Sources.Item(i)
                    .Cells(Findx, 4).Locked = True
                    .Cells(Findx, 5).Value = List_SourceIDs.Item(i)
                    .Cells(Findx, 5).Locked = True
                    .Cells(Findx, 6).Value = List_Mill_IDs.Item(i)
                    .Cells(Findx, 6).Locked = True
                    ' Every real row gets an empty tag and only the last one gets "Last Row"; the
                    ' padding routine and ButtonClicked look for that tag to find where the real
                    ' rows end.
                    .Rows(Findx).Tag = ""
                End With
            Next

            ' Findx now points at the last feed written, which is the row count minus one.
            fpAvailableFeeds.Sheets(0).Rows(Findx).Tag = "Last Row"
        Else
            'Add "Last Row" to first row because if there's nothing in the Grid and a scrollbar is active, then NO ROWS WILL BE VISIBLE!
            With fpAvailableFeeds.Sheets(0)
                .Rows.Count = 0
                .Rows.Count = 1
                .Rows(0).Tag = "Last Row"
                For ColNum As Integer = 0 To .Columns.Count - 1
                    .Columns(ColNum).Locked = True
                Next
            End With
        End If

        'Set the spreadsheet properites here!
        With fpAvailableFeeds.Sheets(0)
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            ' Alignment: column 0 centred, the name left-aligned, and columns 2 onward centred.
            If .Rows.Count > 0 And .Columns.Count > 0 Then
                With .Cells(0, 0, .Rows.Count - 1, .Columns.Count - 1)
                    .VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                End With

                .Cells(0, 0, .Rows.Count - 1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

                .Cells(0, 1, .Rows.Count - 1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                With .Cells(0, 2, .Rows.Count - 1, .Columns.Count - 1)
                    .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                End With
            End If

            ' The button column is made 25% wider than its preferred width.
            .Columns(0).Width = 1.25 * .Columns(0).GetPreferredWidth()
            ' Columns 2, 3, 5 and 6 share one rule, with a cap of CInt(14.25 × font size). If 1.1
            ' × the data width is under the cap, the width is the smaller of 1.1 × the header
            ' width and the cap; otherwise it is the smaller of 1.1 × the header width and 1.1 ×
            ' the data width. Example for a 10-point font: the cap is CInt(142.5) = 142 by
            ' round-half-even. Data 100 gives 110 < 142, and header 80 gives 88 < 142, so the
            ' width is 88.
            If 1.1 * .Columns(2).GetPreferredWidth() < CInt(14.25 * fpAvailableFeeds.Font.Size) Then
                If 1.1 * .ColumnHeader.Columns(2).GetPreferredWidth() < CInt(14.25 * fpAvailableFeeds.Font.Size) Then
                    .Columns(2).Width = 1.1 * .ColumnHeader.Columns(2).GetPreferredWidth()
                Else
                    .Columns(2).Width = CInt(14.25 * fpAvailableFeeds.Font.Size)
                End If
            Else
                If 1.1 * .ColumnHeader.Columns(2).GetPreferredWidth() < 1.1 * .Columns(2).GetPreferredWidth() Then
                    .Columns(2).Width = 1.1 * .ColumnHeader.Columns(2).GetPreferredWidth()
                Else
                    .Columns(2).Width = 1.1 * .Columns(2).GetPreferredWidth()
                End If
            End If
            If 1.1 * .Columns(3).GetPreferredWidth() < CInt(14.25 * fpAvailableFeeds.Font.Size) Then
                If 1.1 * .ColumnHeader.Columns(3).GetPreferredWidth() < CInt(14.25 * fpAvailableFeeds.Font.Size) Then
                    .Columns(3).Width = 1.1 * .ColumnHeader.Columns(3).GetPreferredWidth()
                Else
                    .Columns(3).Width = CInt(14.25 * fpAvailableFeeds.Font.Size)
                End If
            Else
                If 1.1 * .ColumnHeader.Columns(3).GetPreferredWidth() < 1.1 * .Columns(3).GetPreferredWidth() Then
                    .Columns(3).Width = 1.1 * .ColumnHeader.Columns(3).GetPreferredWidth()
                Else
                    .Columns(3).Width = 1.1 * .Columns(3).GetPreferredWidth()
                End If
            End If

            ' Hidden column 4 is not sized; the same rule continues for columns 5 and 6.
            If 1.1 * .Columns(5).GetPreferredWidth() < CInt(14.25 * fpAvailableFeeds.Font.Size) Then
                If 1.1 * .ColumnHeader.Columns(5).GetPreferredWidth() < CInt(14.25 * fpAvailableFeeds.Font.Size) Then
                    .Columns(5).Width = 1.1 * .ColumnHeader.Columns(5).GetPreferredWidth()
                Else
                    .Columns(5).Width = CInt(14.25 * fpAvailableFeeds.Font.Size)
                End If
            Else
                If 1.1 * .ColumnHeader.Columns(5).GetPreferredWidth() < 1.1 * .Columns(5).GetPreferredWidth() Then
                    .Columns(5).Width = 1.1 * .ColumnHeader.Columns(5).GetPreferredWidth()
                Else
                    .Columns(5).Width = 1.1 * .Columns(5).GetPreferredWidth()
                End If
            End If

            If 1.1 * .Columns(6).GetPreferredWidth() < CInt(14.25 * fpAvailableFeeds.Font.Size) Then
                If 1.1 * .ColumnHeader.Columns(6).GetPreferredWidth() < CInt(14.25 * fpAvailableFeeds.Font.Size) Then
                    .Columns(6).Width = 1.1 * .ColumnHeader.Columns(6).GetPreferredWidth()
                Else
                    .Columns(6).Width = CInt(14.25 * fpAvailableFeeds.Font.Size)
                End If
            Else
                If 1.1 * .ColumnHeader.Columns(6).GetPreferredWidth() < 1.1 * .Columns(6).GetPreferredWidth() Then
                    .Columns(6).Width = 1.1 * .ColumnHeader.Columns(6).GetPreferredWidth()
                Else
                    .Columns(6).Width = 1.1 * .Columns(6).GetPreferredWidth()
                End If
            End If
        End With
        fpAvailableFeeds.FocusRenderer = noFocus

        ' Padding runs after the widths are set. The list passed to ExtendAllColumns names button
        ' column 0 and hidden column 4.
        Set_Up_Available_Feeds_Excess_Rows()
        Dim colList As List(Of Integer) = New List(Of Integer)
        colList.Add(0)
        colList.Add(4)
        ExtendAllColumns(fpAvailableFeeds, 0, colList, True, True)
        ExtendColumn(fpAvailableFeeds, 1, 0)

        ' After every search the progress bar is zeroed and its panel row hidden again.
        prgAvailableFeeds.Value = 0
        tlpPanel.RowStyles(tlpProgressBarRowNum).Height = 0

        txtSearchFor.Focus()
        txtSearchFor.Enabled = True
        cboFeedType.Enabled = True
        clbFeedLocations.Enabled = True
        fpAvailableFeeds.Enabled = True

        ' The message wording switches between singular and plural on the count, both in the
        ' heading line and in the closing advice.
        If List_CorruptedFBs.Count > 0 Then
            If List_CorruptedFBs.Count = 1 Then
                repMSG = RM.GetString("The following feedbank is corrupted and cannot be included:") & vbCrLf
            Else
                repMSG = RM.GetString("The following feedbanks are corrupted and cannot be included:") & vbCrLf
            End If

            For i = 0 To List_CorruptedFBs.Count - 1
                repMSG &= vbCrLf & vbTab & List_CorruptedFBs.Item(i)
            Next
            If List_CorruptedFBs.Count = 1 Then
                repMSG &= vbCrLf & vbCrLf & RM.GetString("RemoveFeedbank_Msg")
            Else
                repMSG &= vbCrLf & vbCrLf & RM.GetString("RemoveFeedbanks_Msg")
            End If

            MsgBox(repMSG, vbInformation, RM.GetString("Corrupted Feedbank(s) Excluded"))

            ' Runs backwards so that RemoveAt does not shift items that are still to be compared.
            ' Removed feedbanks are not offered again while this form is open. Removing the selected
            ' item can raise SelectedIndexChanged, which must not start another search meanwhile.
            Dim WasSettingUp As Boolean = SettingUp : SettingUp = True
            For i = 0 To List_CorruptedFBs.Count - 1
                For v As Integer = clbFeedLocations.Items.Count - 1 To 0 Step -1
                    If clbFeedLocations.Items(v).ToString = List_CorruptedFBs(i) Then
                        clbFeedLocations.Items.RemoveAt(v)
                    End If
                Next
            Next
            SettingUp = WasSettingUp
        End If

        'Update the form items for the current number of available feeds.
        AvailFeedsCount = List_FeedIDs.Count
        ' This total counts every row read, including rows shown with a blank button because they
        ' are already selected.
        lblAvailableFeeds.Text = RM.GetString("Available Feeds") & " (" & AvailFeedsCount & ")"

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Pads the grid with locked, empty rows so it fills the visible area; LastRowLoc counts the
    ''' rows before the first "Last Row" tag. Example: with 10 feeds the tag sits on row 9, so
    ''' LastRowLoc is 9. If NumRowsToFit returns 15, the row count becomes 15, rows 9 to 14 are
    ''' locked, and the scrollbar policy is Always. With 20 feeds LastRowLoc is 19, no rows are
    ''' added, and the policy becomes Never.
    ''' </summary>
    Public Sub Set_Up_Available_Feeds_Excess_Rows()

        Dim NumOfRowsToFit As Integer = NumRowsToFit(fpAvailableFeeds)
        Dim LastRowLoc As Integer
        Dim i As Integer

        If fpAvailableFeeds.ActiveSheet.Rows.Count > 0 Then

            'Loop thru and find out the last filled in row.  Anything after that is an extra and should be deleted.
            LastRowLoc = 0
            For i = 0 To fpAvailableFeeds.ActiveSheet.Rows.Count - 1
                ' A row with no tag compares as unequal, so it counts as a real row.
                If Trim(CStr(fpAvailableFeeds.ActiveSheet.Rows(i).Tag)) <> "Last Row" Then
                    LastRowLoc += 1
                Else
                    Exit For
                End If
            Next

            If LastRowLoc < NumOfRowsToFit Then

                fpAvailableFeeds.ActiveSheet.Rows.Count = NumOfRowsToFit

                For i = LastRowLoc To NumOfRowsToFit - 1
                    fpAvailableFeeds.ActiveSheet.Rows(i).Locked = True

                Next
                'Enable vertical scrollbar because there are more rows than can fit on the page
                fpAvailableFeeds.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
            Else
                'Disable vertical scrollbar because there are no more rows than can fit on the page
                fpAvailableFeeds.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
            End If
        Else
            ' Reached only when the sheet has no rows at all; every row up to the fitting count is
            ' then locked.
            fpAvailableFeeds.ActiveSheet.Rows.Count = NumOfRowsToFit
            For i = 0 To NumOfRowsToFit - 1
                fpAvailableFeeds.ActiveSheet.Rows(i).Locked = True
            Next

            'Enable vertical scrollbar because there are more rows than can fit on the page
            fpAvailableFeeds.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        End If
    End Sub

    ''' <summary>
    ''' Joins the five values with hyphens and returns True as soon as any selFeeds item's ID equals
    ''' the result; it returns False when none match or the list is empty. Example: "Corn", "S1",
    ''' "12", "", "Farm" gives "Corn-S1-12--Farm". A match therefore depends on FeedInfo.ID being
    ''' built in the same order with the same separator.
    ''' </summary>
    Public Function Fd_Selected(ByVal Name As String, ByVal Source As String, ByVal SourceID As String, ByVal Mill_ID As String, ByVal FL As String) As Boolean
        Dim cELEMENT As String, i As Integer
        Fd_Selected = False
        If selFeeds.Count > 0 Then
            For i = 0 To selFeeds.Count - 1
                cELEMENT = Name & "-" & Source & "-" & SourceID & "-" & Mill_ID & "-" & FL
                If selFeeds.Item(i).ID = cELEMENT Then
                    Return True
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Builds a FeedInfo from the row's values and appends it unless an item with the same ID is
    ''' already in selFeeds; the selected grid is rebuilt either way. The click handler measures how
    ''' many were added by comparing selFeeds.Count before and after, so a repeated click adds
    ''' nothing and changes no count.
    ''' </summary>
    Public Sub Select_Available_Feed(ByVal Name As String, ByVal Source As String, ByVal SourceID As String, ByVal Mill_ID As String, ByVal FeedLocation As String)
        Dim cFD As FeedInfo
        Dim cFE As String, i As Integer
        Dim FoundIt As Boolean = False

        cFE = GetFeedID(Name, Source, SourceID, Mill_ID)

        cFD.Name = Name
        cFD.Source = Source
        cFD.SourceID = SourceID
        cFD.Mill_ID = Mill_ID
        cFD.FeedLocation = FeedLocation

        FoundIt = False
        If selFeeds.Count > 0 Then
            For i = 0 To selFeeds.Count - 1
                If selFeeds.Item(i).ID = cFD.ID Then
                    FoundIt = True
                    Exit For
                End If
            Next
        End If

        If FoundIt = False Then
            selFeeds.Add(cFD)
        End If

        Set_Up_Selected_Feeds()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole selected sheet from selFeeds, so right after it row i holds selFeeds(i). It also
    ''' refreshes the selected count label.
    ''' </summary>
    Public Sub Set_Up_Selected_Feeds()
        ' A new Remove button type is made on every rebuild and set in column 0 of each row;
        ' ButtonClicked handles its clicks.
        Dim btnRemove As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        btnRemove.TwoState = False
        btnRemove.Text = "X"
        Dim txtCell As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim Findx As Integer

        Findx = -1
        If selFeeds.Count > 0 Then
            ' Setting the count to 0 first drops every old cell, so rows left from a longer
            ' earlier list leave nothing behind.
            fpSelectedFeeds.Sheets(0).Rows.Count = 0
            fpSelectedFeeds.Sheets(0).Rows.Count = selFeeds.Count
            For i As Integer = 0 To selFeeds.Count - 1
                With fpSelectedFeeds.Sheets(0)
                    Findx += 1
                    .Cells(Findx, 0).CellType = btnRemove
                    .Cells(Findx, 0).Value = False
                    .Cells(Findx, 0).Locked = False
                    .Cells(Findx, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    .Cells(Findx, 1).Value = selFeeds.Item(i).Name
                    .Cells(Findx, 1).Locked = True
                    .Cells(Findx, 1).TextIndent = 5
                    .Cells(Findx, 2).Value = selFeeds.Item(i).FeedLocation
                    .Cells(Findx, 2).Locked = True
                    .Cells(Findx, 3).Value = selFeeds.Item(i).Source
                    .Cells(Findx, 3).Locked = True
                    .Cells(Findx, 4).Value = selFeeds.Item(i).SourceID
                    .Cells(Findx, 4).Locked = True
                    .Cells(Findx, 5).Value = selFeeds.Item(i).Mill_ID
                    .Cells(Findx, 5).Locked = True
                    .Rows(Findx).Tag = ""
                End With
            Next

            fpSelectedFeeds.Sheets(0).Rows(Findx).Tag = "Last Row"
        Else
            'Add "Last Row" to first row because if there's nothing in the Grid and a scrollbar is active, then NO ROWS WILL BE VISIBLE!
            With fpSelectedFeeds.Sheets(0)
                .Rows.Count = 0
                .Rows.Count = 1
                .Rows(0).Tag = "Last Row"
                For ColNum As Integer = 0 To .Columns.Count - 1
                    .Columns(ColNum).Locked = True
                Next
            End With
        End If

        With fpSelectedFeeds.Sheets(0)
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            If .Rows.Count > 0 And .Columns.Count > 0 Then
                With .Cells(0, 0, .Rows.Count - 1, .Columns.Count - 1)
                    .VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                End With
                .Cells(0, 0, .Rows.Count - 1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(0, 1, .Rows.Count - 1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                With .Cells(0, 2, .Rows.Count - 1, .Columns.Count - 1)
                    .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                End With
            End If
            ' The button column is 50% wider than its preferred width. The location column uses
            ' the same capped rule as the available grid, with a factor of 1.2 instead of 1.1.
            .Columns(0).Width = 1.5 * .Columns(0).GetPreferredWidth()
            If 1.2 * .Columns(2).GetPreferredWidth() < CInt(14.25 * fpSelectedFeeds.Font.Size) Then
                If 1.2 * .ColumnHeader.Columns(2).GetPreferredWidth() < CInt(14.25 * fpSelectedFeeds.Font.Size) Then
                    .Columns(2).Width = 1.2 * .ColumnHeader.Columns(2).GetPreferredWidth()
                Else
                    .Columns(2).Width = CInt(14.25 * fpSelectedFeeds.Font.Size)
                End If
            Else
                If 1.2 * .ColumnHeader.Columns(2).GetPreferredWidth() < 1.2 * .Columns(2).GetPreferredWidth() Then
                    .Columns(2).Width = 1.2 * .ColumnHeader.Columns(2).GetPreferredWidth()
                Else
                    .Columns(2).Width = 1.2 * .Columns(2).GetPreferredWidth()
                End If
            End If
        End With

        ' Padding follows the same rule as for the available grid.
        Set_Up_Selected_Feeds_Excess_Rows()

        fpSelectedFeeds.FocusRenderer = noFocus

        ' The list holds the button column and the three hidden data columns.
        Dim colList As List(Of Integer) = New List(Of Integer)
        colList.Add(0)
        colList.Add(3)
        colList.Add(4)
        colList.Add(5)
        ExtendAllColumns(fpSelectedFeeds, 0, colList, True, True)
        ExtendColumn(fpSelectedFeeds, 1, 0)
        lblSelectedFeeds.Text = RM.GetString("Selected Feeds") & " (" & selFeeds.Count & ")"
    End Sub
    ''' <summary>
    ''' Same padding as Set_Up_Available_Feeds_Excess_Rows, applied to fpSelectedFeeds. With an
    ''' empty list the single tagged row gives LastRowLoc 0, so the whole visible area fills with
    ''' locked rows.
    ''' </summary>
    Public Sub Set_Up_Selected_Feeds_Excess_Rows()

        Dim NumOfRowsToFit As Integer = NumRowsToFit(fpSelectedFeeds)
        Dim LastRowLoc As Integer
        Dim i As Integer

        If fpSelectedFeeds.ActiveSheet.Rows.Count > 0 Then

            'Loop thru and find out the last filled in row.  Anything after that is an extra and should be deleted.
            LastRowLoc = 0
            For i = 0 To fpSelectedFeeds.ActiveSheet.Rows.Count - 1
                If Trim(CStr(fpSelectedFeeds.ActiveSheet.Rows(i).Tag)) <> "Last Row" Then
                    LastRowLoc += 1
                Else
                    Exit For
                End If
            Next

            If LastRowLoc < NumOfRowsToFit Then

                fpSelectedFeeds.ActiveSheet.Rows.Count = NumOfRowsToFit

                For i = LastRowLoc To NumOfRowsToFit - 1
                    fpSelectedFeeds.ActiveSheet.Rows(i).Locked = True

                Next
                'Enable vertical scrollbar because there are more rows than can fit on the page
                fpSelectedFeeds.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
            Else
                'Disable vertical scrollbar because there are no more rows than can fit on the page
                fpSelectedFeeds.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
            End If
        Else
            fpSelectedFeeds.ActiveSheet.Rows.Count = NumOfRowsToFit
            For i = 0 To NumOfRowsToFit - 1
                fpSelectedFeeds.ActiveSheet.Rows(i).Locked = True
            Next

            'Enable vertical scrollbar because there are more rows than can fit on the page
            fpSelectedFeeds.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        End If
    End Sub

    ''' <summary>
    ''' Records which button made each press, so the CellClick that follows can tell a right click
    ''' from any other.
    ''' </summary>
    Private Sub fpAvailableFeeds_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fpAvailableFeeds.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            'Set a Global variable so we know which button is selected when clicked!
            rtMouseBtn = True
        Else
            rtMouseBtn = False
        End If
    End Sub

    ''' <summary>
    ''' A click in column 0 adds the row's feed through Select_Available_Feed and turns its button
    ''' blank and locked; a click in any other column opens the details box. Padding rows have an
    ''' empty location and are ignored.
    ''' </summary>
    Private Sub fpAvailableFeeds_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpAvailableFeeds.CellClick
        If AvailFeedsCount <= 0 Then Exit Sub

        Dim cSheet As Integer = fpAvailableFeeds.ActiveSheetIndex
        Dim cSheetName As String = fpAvailableFeeds.Sheets(cSheet).SheetName
        Dim cName As String = fpAvailableFeeds.ActiveSheet.Cells(e.Row, 1).Value
        Dim cSource As String = fpAvailableFeeds.ActiveSheet.Cells(e.Row, 4).Value
        Dim cSourceID As String = fpAvailableFeeds.ActiveSheet.Cells(e.Row, 5).Value
        Dim cMill_ID As String = fpAvailableFeeds.ActiveSheet.Cells(e.Row, 6).Value
        Dim cLocation As String = fpAvailableFeeds.ActiveSheet.Cells(e.Row, 2).Value

        ' The count is taken before selecting, so the difference afterwards is 1 for a new feed
        ' and 0 for one already selected. Example: with 40 available, a new selection leaves 39,
        ' and clicking the now-blank cell again keeps 39.
        Dim cStartNum As Integer = selFeeds.Count
        Dim NumFdsChanged As Integer = 0

        selRow = e.Row
        selCol = e.Column

        If rtMouseBtn = False Then
            If cLocation = "" Then Exit Sub
            If selCol <> 0 Then
                ViewFeedInfo(cName, cSource, cSourceID, cMill_ID, cLocation)
            Else
                ' If the "Select" column has been clicked... Add the selected 
                Select_Available_Feed(cName, cSource, cSourceID, cMill_ID, cLocation)
                fpAvailableFeeds.ActiveSheet.Cells(e.Row, 0).CellType = blankBtn
                fpAvailableFeeds.ActiveSheet.Cells(e.Row, 0).Locked = True
                ' Scrolls so the clicked row sits in the vertical centre of the grid.
                fpAvailableFeeds.ShowRow(0, selRow, FarPoint.Win.Spread.VerticalPosition.Center)

                NumFdsChanged = selFeeds.Count - cStartNum
                AvailFeedsCount -= NumFdsChanged
                lblAvailableFeeds.Text = RM.GetString("Available Feeds") & " (" & AvailFeedsCount & ")"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the clicked feed from selFeeds and rebuilds the selected grid, then looks in the
    ''' available grid for the same feed and gives it back its Select button.
    ''' </summary>
    Private Sub fpSelectedFeeds_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fpSelectedFeeds.ButtonClicked
        Dim cName As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 1).Value
        Dim cSource As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 3).Value
        Dim cSourceID As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 4).Value
        Dim cMill_ID As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 5).Value
        Dim cLocation As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 2).Value

        ' The list item is found by the values read from the row, since the sheet can be sorted
        ' and its row order may then differ from the list order.
        For k As Integer = 0 To selFeeds.Count - 1
            If selFeeds.Item(k).Name = cName AndAlso selFeeds.Item(k).Source = cSource AndAlso _
                selFeeds.Item(k).SourceID = cSourceID AndAlso selFeeds.Item(k).Mill_ID = cMill_ID AndAlso _
                selFeeds.Item(k).FeedLocation = cLocation Then
                selFeeds.RemoveAt(k)
                Exit For
            End If
        Next
        Set_Up_Selected_Feeds()

        'Enabled the Selected checkbox for the Remove Feed once it's been added.
        'MUST DO THIS BECAUSE EVERY TIME THE FEEDS ARE SET UP THE SELECT CHECKBOX FOR THAT FEED IS RESET

        Dim i As Integer = 0
        Dim tName As String, tSource As String, tSourceID As String, tMill_ID As String, tLocation As String
        Dim tag As String = ""
        Dim FoundRow As Boolean = False
        With fpAvailableFeeds.Sheets(0)
            ' The scan reads each row's tag after comparing that row, so it stops right after the
            ' tagged last real row and never visits padding. Example: with three feeds and the tag
            ' on row 2, rows 0, 1 and 2 are compared and then the loop ends. A match also ends the
            ' loop.
            While tag <> "Last Row" AndAlso i <= .Rows.Count - 1
                tName = .Cells(i, 1).Text
                tSource = .Cells(i, 4).Text
                tSourceID = .Cells(i, 5).Text
                tMill_ID = .Cells(i, 6).Text
                tLocation = .Cells(i, 2).Text
                If tName = cName AndAlso tSource = cSource AndAlso tSourceID = cSourceID AndAlso _
                    tMill_ID = cMill_ID AndAlso tLocation = cLocation Then
                    .Cells(i, 0).CellType = btnSelectFeed
                    .Cells(i, 0).Value = False
                    .Cells(i, 0).Locked = False
                    .Cells(i, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    FoundRow = True
                    tag = "Last Row"
                Else
                    tag = CStr(.Rows(i).Tag)
                End If
                i += 1
            End While
        End With

        ' The count goes up by one only when a matching row was found in the current list.
        If FoundRow Then AvailFeedsCount += 1
        lblAvailableFeeds.Text = RM.GetString("Available Feeds") & " (" & AvailFeedsCount & ")"
        lblSelectedFeeds.Text = RM.GetString("Selected Feeds") & " (" & selFeeds.Count & ")"

    End Sub

    ''' <summary>
    ''' Only shows details; removal goes through ButtonClicked, so column 0 is left alone here.
    ''' Padding rows have an empty location and are skipped.
    ''' </summary>
    Private Sub fpSelectedFeeds_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpSelectedFeeds.CellClick
        If selFeeds.Count <= 0 Then Exit Sub

        Dim cSheet As Integer = fpSelectedFeeds.ActiveSheetIndex
        Dim cSheetName As String = fpSelectedFeeds.Sheets(cSheet).SheetName
        Dim cName As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 1).Value
        Dim cSource As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 3).Value
        Dim cSourceID As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 4).Value
        Dim cMill_ID As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 5).Value
        Dim cLocation As String = fpSelectedFeeds.ActiveSheet.Cells(e.Row, 2).Value

        selRow = e.Row
        selCol = e.Column
        If rtMouseBtn = False Then
            If cLocation = "" Then Exit Sub
            If selCol <> 0 Then
                ViewFeedInfo(cName, cSource, cSourceID, cMill_ID, cLocation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads one feed from its feedbank file and shows a summary box that starts with the key from
    ''' GetFeedID, followed by fields chosen by feed type. Min/vit types list type, Ca and P; Amino
    ''' Acid and Additive list nothing beyond the key; all other types list DM, Conc, CP, ether
    ''' extract, ADIP, NDIP, NFC, aNDFom, lignin and ash. A composite shows only the key.
    ''' </summary>
    Public Sub ViewFeedInfo(ByVal Name As String, ByVal Source As String, ByVal SourceID As String, _
                            ByVal Mill_ID As String, ByVal FeedLocation As String)
        Dim cFE As String = GetFeedID(Name, Source, SourceID, Mill_ID)
        Dim retVal As Object
        Dim IsComposite As Boolean = False
        Dim cFeed As clsFeed = Nothing
        Dim cComposite As clsComposite = Nothing
        Dim cFeedType As String = ""
        If cFE = "---" Then Exit Sub
        Dim dType, dCa, dP, dDM, dConc, dCP, dEE, dADIP, dNDIP, dNFC, dNDF, dLignin, dAsh As String
        Dim cMsg As String
        Dim feedbankPath As String
        ' Same location-to-file mapping as in Set_Up_Available_Feeds.
        If FeedLocation = "JALNENEX Feed Library" Then  'Then need to access the JALNENEX Feed Library
            feedbankPath = JALNENEX_FL_Path_and_Name
        Else
            feedbankPath = Feedbanks_Folder_Path & "\" & FeedLocation & ".jalnenex_feedbank"
        End If
        Try
            ' Errors are rethrown as ApplicationException carrying only the message, so they reach
            ' the click handler that called this.
            retVal = Get_Feed_From_Feedbank(feedbankPath, FL_PWD, Name, Source, SourceID, Mill_ID)
        Catch ex As Exception
            Throw New System.ApplicationException(ex.Message)
        End Try
        ' The returned object is copied into a new clsFeed or clsComposite, and which type it is
        ' decides the branch below.
        If TypeOf retVal Is clsFeed Then
            cFeed = New clsFeed(CType(retVal, clsFeed))
            IsComposite = False
            cFeedType = cFeed.Password
        ElseIf TypeOf retVal Is clsComposite Then
            cComposite = New clsComposite(CType(retVal, clsComposite))
            IsComposite = True
            cFeedType = cComposite.Password
        End If
        cMsg = cFE & vbCrLf & vbCrLf
        If IsComposite = False Then
            Select Case cFeed.FeedType
                Case "Min/Vit", "Commercial Min/Vit", "Commerical Min/Vit"
                    If IsComposite = False Then
                        dType = RM.GetString("Feed Type") & ":  " & RM.GetString(cFeed.FeedType)
                        dCa = RM.GetString("Ca") & ":  " & cFeed.Ca
                        dP = RM.GetString("P") & ":  " & cFeed.P

                    Else
                        dType = RM.GetString("Feed Type") & ":  " & RM.GetString("Composite")
                        dCa = RM.GetString("Ca") & ":  " & cComposite.Ca
                        dP = RM.GetString("P") & ":  " & cComposite.P

                    End If
                    cMsg &= dType & vbCrLf
                    cMsg &= dCa & vbCrLf
                    cMsg &= dP & vbCrLf
                Case "Amino Acid"
                Case "Additive"
                Case Else
                    dType = RM.GetString("Feed Type") & ":  " & RM.GetString(cFeed.FeedType)
                    dDM = RM.GetString("DM") & ":  " & cFeed.DM
                    dConc = RM.GetString("Conc") & ":  " & cFeed.Conc
                    dCP = RM.GetString("CP") & ":  " & cFeed.CP
                    dEE = RM.GetString("Ether Extract") & ":  " & cFeed.EE
                    dADIP = RM.GetString("ADIP") & ":  " & cFeed.ADIP
                    dNDIP = RM.GetString("NDIP") & ":  " & cFeed.NDIP
                    dNFC = RM.GetString("NFC") & ":  " & cFeed.NFC
                    dNDF = RM.GetString("aNDFom") & ":  " & cFeed.NDF
                    dLignin = RM.GetString("Lignin") & ":  " & cFeed.Lignin
                    dAsh = RM.GetString("Ash") & ":  " & cFeed.Ash

                    cMsg &= dType & vbCrLf
                    cMsg &= dDM & vbCrLf
                    cMsg &= dConc & vbCrLf
                    cMsg &= dCP & vbCrLf
                    cMsg &= dEE & vbCrLf
                    cMsg &= dADIP & vbCrLf
                    cMsg &= dNDIP & vbCrLf
                    cMsg &= dNFC & vbCrLf
                    cMsg &= dNDF & vbCrLf
                    cMsg &= dLignin & vbCrLf
                    cMsg &= dAsh & vbCrLf
            End Select
        Else
        End If
        MsgBox(cMsg, , RM.GetString("Feed Summary"))
    End Sub

    ''' <summary>
    ''' Copies selFeeds, in list order, into five parallel lists and hands them to
    ''' Action__Transfer_Feeds with the target "Farm". ReturnData(0) is the number transferred and
    ''' ReturnData(1) the number overwritten; the difference is shown as added. Example: 5
    ''' transferred and 2 overwritten show 3 added. Nothing happens when selFeeds is empty.
    ''' </summary>
    Private Sub btnTransferToFarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferToFarm.Click
        Dim i As Integer
        Dim cName As String, cSource As String, cSourceID As String, cMill_ID As String, cLocation As String
        Dim cNames As New List(Of String), cSources As New List(Of String), cSourceIDs As New List(Of String), cMill_IDs As New List(Of String)
        Dim cLocations As New List(Of String)
        Dim cNumTransferred As Integer = 0, cNumExcluded As Integer = 0, cNumOverwritten As Integer = 0
        Dim ReturnData As List(Of Integer)

        If selFeeds.Count > 0 Then
            For i = 0 To selFeeds.Count - 1
                cName = selFeeds.Item(i).Name
                cSource = selFeeds.Item(i).Source
                cSourceID = selFeeds.Item(i).SourceID
                cMill_ID = selFeeds.Item(i).Mill_ID
                cLocation = selFeeds.Item(i).FeedLocation
                cNames.Add(cName)
                cSources.Add(cSource)
                cSourceIDs.Add(cSourceID)
                cMill_IDs.Add(cMill_ID)
                cLocations.Add(cLocation)
            Next i

            Try
                ReturnData = Action__Transfer_Feeds(cLocations, "Farm", cNames, cSources,
                                                              cSourceIDs, cMill_IDs, True)
                cNumTransferred = ReturnData.Item(0)
                cNumOverwritten = ReturnData.Item(1)
                cNumExcluded = cNumTransferred - cNumOverwritten
                ' Both flags are set from this import alone, before SetRelatedFormsRefreshStatus
                ' reads them.
                If cNumTransferred > 0 Then
                    FeedsTransferred = True
                Else
                    FeedsTransferred = False
                End If
                If cNumOverwritten > 0 Then
                    RecipesOverwritten = True
                Else
                    RecipesOverwritten = False
                End If
                ' Other screens are flagged only when at least one feed was transferred.
                If cNumTransferred > 0 Then SetRelatedFormsRefreshStatus()

                Dim cMsg As String
                Dim msgRes As MsgBoxResult
                ' A positive count shows the summary and a close prompt; answering No keeps the
                ' screen open, clears selFeeds and rebuilds both grids, the available one first so
                ' every Select button returns. Zero shows the prompt only, and −1 shows nothing.
                Select Case cNumTransferred
                    Case Is > 0
                        cMsg = RM.GetString("Import Feeds finished.") & vbCrLf & vbCrLf & vbTab & RM.GetString("Feeds selected") & ":       " & vbTab & CStr(selFeeds.Count) & vbCrLf & vbTab & _
                                RM.GetString("Feeds transferred") & ": " & vbTab & CStr(cNumTransferred) & vbCrLf & vbTab & _
                                RM.GetString("Feeds overwritten") & ":   " & vbTab & CStr(cNumOverwritten) & vbCrLf & vbTab & _
                                RM.GetString("Feeds added") & ":          " & vbTab & CStr(cNumExcluded) & vbCrLf & vbCrLf & _
                                RM.GetString("Do you want to close the screen?")
                        msgRes = MsgBox(cMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, RM.GetString("Import Feeds Finished"))
                        If msgRes = MsgBoxResult.Yes Then
                            Me.Close()
                            ' FormClosed also clears this global reference; clearing it here too
                            ' keeps it Nothing straight after Close.
                            FormImportFeeds = Nothing
                        Else
                            'Clear selected feeds and set up available feeds and selected feeds
                            selFeeds.Clear()
                            Set_Up_Available_Feeds()
                            Set_Up_Selected_Feeds()
                        End If

                    Case 0
                        cMsg = RM.GetString("No feeds transferred.") & vbCrLf & vbCrLf & RM.GetString("Do you want to close the screen?")
                        msgRes = MsgBox(cMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, RM.GetString("No Feeds Transferred"))
                        If msgRes = MsgBoxResult.Yes Then
                            Me.Close()
                            FormImportFeeds = Nothing
                        End If

                    Case -1
                        'No feeds selected for transfer - do not exit the form
                End Select
            Catch ex As Exception
                ' Any exception from the transfer or the messages is shown as plain text, and the
                ' flags keep whatever values they had reached by then.
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Asks first, with No as the default. On Yes, selFeeds is emptied before both rebuilds,
    ''' because the available rebuild reads it to decide which rows get a Select button.
    ''' </summary>
    Private Sub btnClearSelectedFeeds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSelectedFeeds.Click
        Dim retVal As MsgBoxResult
        Dim cMsg As String

        If selFeeds.Count = 0 Then Exit Sub

        cMsg = RM.GetString("Are you sure you want to clear all of your selected feeds?")

        retVal = MsgBox(cMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, RM.GetString("Confirm Clear Selected Feeds"))
        If retVal = MsgBoxResult.No Then Exit Sub

        'Clear selected feeds and set up available feeds and selected feeds
        selFeeds.Clear()
        Set_Up_Available_Feeds()
        Set_Up_Selected_Feeds()
    End Sub
    ''' <summary>
    ''' Only the name columns are refitted on resize; the padding rows are not recomputed.
    ''' </summary>
    Private Sub frmImportJALNENEXFeeds_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ExtendColumn(fpAvailableFeeds, 1, 0)
        ExtendColumn(fpSelectedFeeds, 1, 0)
    End Sub
    ''' <summary>
    ''' Runs once the form is first displayed; focus then goes to the search box, ready for typing.
    ''' </summary>
    Private Sub frmImportJALNENEXFeeds_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If SetUpMsg <> "" Then MsgBox(SetUpMsg, vbInformation, SetUpMsgHeader)
        txtSearchFor.Focus()
    End Sub

    ''' <summary>
    ''' Clears the global reference however the form is closed.
    ''' </summary>
    Private Sub frmImportFeeds_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FormImportFeeds = Nothing
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which saves the window's size, location and state.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
        FormImportFeeds = Nothing
    End Sub
    ''' <summary>
    ''' Raises the refresh request of open forms to ReLoad; the &gt; test only ever assigns a
    ''' greater value, so a higher request already in place is never lowered. The feeds screen is
    ''' flagged when any feed was transferred, and the recipe, cattle group and simulation screens
    ''' when recipes were overwritten. Day steps are flagged only when, in addition, the program is
    ''' in Projection mode, and forms that are Nothing are skipped.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus()
        Dim req As RefreshWhat

        If FeedsTransferred = True Then
            req = RefreshWhat.ReLoad
            If Not IsNothing(FormFeeds) Then If req > FormFeeds.RefreshWht Then FormFeeds.RefreshWht = req
        End If

        If RecipesOverwritten = True Then
            req = RefreshWhat.ReLoad
            If Not IsNothing(FormRecipe) Then If req > FormRecipe.RefreshWht Then FormRecipe.RefreshWht = req
        End If
        If RecipesOverwritten = True Then
            req = RefreshWhat.ReLoad
            If Not IsNothing(FormCattleGroups) Then If req > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = req
        End If
        If RecipesOverwritten = True Then
            req = RefreshWhat.ReLoad
            If Not IsNothing(FormSimulation) Then If req > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = req
        End If

        'All projection screens are refreshed when recipes are overwritten
        If RecipesOverwritten = True Then
            If My.Settings.ProgramMode = "Projection" Then
                req = RefreshWhat.ReLoad
                If Not IsNothing(FormDaySteps) Then If req > FormDaySteps.RefreshWht Then FormDaySteps.RefreshWht = req
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: when the saved state is Maximized, the state step replaces the size and
    ''' location set before it.
    ''' </summary>
    Private Sub SetupFormSizeLocState()
        SetupFormSize()
        SetupFormLocation()
        SetupFormState()
    End Sub

    ''' <summary>
    ''' A saved size under 200 in either dimension falls back to the default and is saved. Example:
    ''' 150 × 900 becomes 475 high and 1150 wide.
    ''' </summary>
    Private Sub SetupFormSize()
        If My.Settings.frmImportFeedsSize.Height < 200 Or My.Settings.frmImportFeedsSize.Width < 200 Then
            'Set to defaults
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmImportFeedsSize = Me.Size
            My.Settings.Save()
        Else
            Me.Height = My.Settings.frmImportFeedsSize.Height
            Me.Width = My.Settings.frmImportFeedsSize.Width
        End If
    End Sub
    ''' <summary>
    ''' Negative coordinates are clamped to 0, and the location is saved back only when a clamp
    ''' happened. Example: (−20, 50) becomes (0, 50).
    ''' </summary>
    Private Sub SetupFormLocation()
        Dim req As Boolean = False
        Me.Location = My.Settings.frmImportFeedsLocation
        If Me.Left < 0 Then Me.Left = 0 : req = True
        If Me.Top < 0 Then Me.Top = 0 : req = True
        If req = True Then
            My.Settings.frmImportFeedsLocation = Me.Location
            My.Settings.Save()
        End If
    End Sub
    ''' <summary>
    ''' Minimized reopens as Normal at the saved size. Maximized reopens as Normal at the top left
    ''' with the default size, which is written to settings without Save and persists at the next
    ''' save.
    ''' </summary>
    Private Sub SetupFormState()
        If My.Settings.frmImportFeedsState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        ElseIf My.Settings.frmImportFeedsState = FormWindowState.Maximized Then
            Me.Left = 0
            Me.Top = 0
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmImportFeedsSize = Me.Size
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub
    ''' <summary>
    ''' Called from FormClosing, so the window geometry is saved however the form is closed.
    ''' </summary>
    Private Sub SaveFormSizeLocState()
        SaveFormSize()
        SaveFormLocation()
        SaveFormState()
    End Sub

    ''' <summary>
    ''' A zero height or width is replaced by the default size before saving.
    ''' </summary>
    Private Sub SaveFormSize()
        If Me.Size.Height = 0 Or Me.Size.Width = 0 Then
            Me.SuspendLayout()
            'Set to defaults
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmImportFeedsSize = Me.Size
        Else
            My.Settings.frmImportFeedsSize = Me.Size
        End If
        My.Settings.Save()
    End Sub
    Private Sub SaveFormLocation()
        My.Settings.frmImportFeedsLocation = Me.Location
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Minimized is stored as Normal, so the screen never reopens minimized. Maximized is stored as
    ''' is, and SetupFormState turns it into the default Normal layout next time.
    ''' </summary>
    Private Sub SaveFormState()
        If Me.WindowState = FormWindowState.Minimized Then
            My.Settings.frmImportFeedsState = FormWindowState.Normal
        Else
            My.Settings.frmImportFeedsState = Me.WindowState
        End If
        My.Settings.Save()
    End Sub

    Private Sub frmImportFeeds_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveFormSizeLocState()
    End Sub
End Class
