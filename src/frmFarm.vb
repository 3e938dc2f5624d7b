' Shows one feedlot record as a single-column spreadsheet of 17 labelled rows plus a notes box,
' and writes each edit straight back to the record and the database. Load restores the saved
' window size, position and state, picks the current feedlot, builds the grid, then fills it. Each
' row's Tag holds the property name that FeedlotDataChanged sets through CallByName and passes to
' DBEditFeedlot. The tag list, the row headers and PopulateFeedlotRows must therefore list the
' fields in the same order. Window geometry goes to My.Settings on resize (only after Shown) and
' again on closing.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class frmFarm
    ''' <summary>
    ''' Set by the Shown handler so that Resize ignores the size and state changes made during Load.
    ''' </summary>
    Private FormShown As Boolean = False
    Private FormIsClosing As Boolean = False

    Private FeedlotRowsStart As Int32 = 0
    ''' <summary>
    ''' The grid layout is built from these bounds. FeedlotRowsExpandedEnd starts at 17 but
    ''' SetupFeedlotRowHeaders overwrites it with 16, the index of the last of the 17 rows.
    ''' </summary>
    Private FeedlotRowsShrunkEnd As Int32 = FeedlotRowsStart + 0
    Private FeedlotRowsExpandedEnd As Int32 = FeedlotRowsStart + 17
    Private FeedlotExpanded As Boolean = True
    Private FeedlotColsStart As Int32 = 0
    ''' <summary>
    ''' Start and end are both 0, so only column 0 passes the edit filter in fpsFeedlot_Change.
    ''' </summary>
    Private FeedlotColsEnd As Int32 = 0
    ''' <summary>
    ''' Filled in by SetupFeedlotTags (row 16) and used to stamp the edit time after every save.
    ''' </summary>
    Private LastUpdateDateRow As Int32
    Private Sub frmFarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The main status label's colour is kept so it can be restored once loading finishes.
        Dim OrgColor As Color = FormMain.TSSLabelMain.BackColor
        FormMain.TSSLabelMain.Text = RM.GetString("Loading Feedlot Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki
        Me.Font = My.Settings.ProgramFont

        Me.Text = RM.GetString("Feedlot")
        lblNotes.Text = RM.GetString("Notes")

        SetupFormSizeLocState()

        ' LoadFeedlots must run before PopulateFeedlotRows, because it sets CurFeedlot.
        LoadFeedlots()
        SetupFpSpread()
        PopulateFeedlotRows(CurFeedlot)


        fpsvFeedlot.SetActiveCell(FeedlotRowsStart, FeedlotColsStart)
        fpsvFeedlot.ActiveCell.CanFocus = True
        fpsvFeedlot.ColumnHeader.Visible = False
        fpsFeedlot.Refresh()
        FormMain.TSSLabelMain.BackColor = OrgColor
        FormMain.TSSLabelMain.Text = ""
    End Sub

    Private Sub frmFarm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Column sizing is done here rather than in Load. FormShown is set only afterwards, so the
        ' resize this may cause is not persisted.
        AppearanceFunctions.ExtendColumn(fpsFeedlot, 999, 0)
        FormShown = True
    End Sub

    Private Sub frmFarm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If FormShown Then
            Me.SuspendLayout()
            ' A maximized window is turned back into a normal window at (0,0) with the size from
            ' MaxSize, so Maximized is never the state that gets saved from here.
            If Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                Me.Location = New System.Drawing.Point(0, 0)
                Me.Size = AppearanceFunctions.MaxSize()
            End If

            AppearanceFunctions.ExtendColumn(fpsFeedlot, 0, 0)
            My.Settings.frmFeedlotSize = Me.Size
            My.Settings.frmFeedlotLocation = Me.Location
            My.Settings.frmFeedlotState = Me.WindowState
            My.Settings.Save()

            Me.ResumeLayout(True)
        End If
    End Sub
#Region "Setup Form Size/Location/State"
    Private Sub SetupFormSizeLocState()
        SetupFormSize()
        SetupFormLocation()
        SetupFormState()
    End Sub
    Private Sub SetupFormSize()
        ' A stored size under 200 in either dimension, such as the 0x0 of a fresh setting, is
        ' replaced by 500 high and 450 wide and saved at once.
        If My.Settings.frmFeedlotSize.Height < 200 Or My.Settings.frmFeedlotSize.Width < 200 Then
            Me.Height = 500
            Me.Width = 450
            My.Settings.frmFeedlotSize = Me.Size
            My.Settings.Save()
        Else
            Me.Height = My.Settings.frmFeedlotSize.Height
            Me.Width = My.Settings.frmFeedlotSize.Width
        End If
    End Sub
    Private Sub SetupFormLocation()
        Dim NeedSave As Boolean = False
        Me.Location = My.Settings.frmFeedlotLocation
        ' Off-screen negative coordinates are clamped to 0, and the settings are saved only if a
        ' clamp happened. For example, (-8, 30) becomes (0, 30).
        If Me.Left < 0 Then
            Me.Left = 0
            NeedSave = True
        End If
        If Me.Top < 0 Then
            Me.Top = 0
            NeedSave = True
        End If
        If NeedSave = True Then
            My.Settings.frmFeedlotLocation = Me.Location
            My.Settings.Save()
        End If
    End Sub
    Private Sub SetupFormState()
        ' A minimized window is never restored as minimized. A maximized one opens as a normal
        ' 400x500 window at (100,100). That size is written to settings but not saved here.
        If My.Settings.frmFeedlotState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        ElseIf My.Settings.frmFeedlotState = FormWindowState.Maximized Then
            Me.Left = 100
            Me.Top = 100
            Me.Height = 500
            Me.Width = 400
            My.Settings.frmFeedlotSize = Me.Size
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub
    Private Sub frmFarm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveFormSizeLocState()
    End Sub
    Private Sub SaveFormSizeLocState()
        SaveFormSize()
        SaveFormLocation()
        SaveFormState()
    End Sub
    Private Sub SaveFormSize()
        ' A zero height or width falls back to 400 high and 500 wide before it is stored.
        If Me.Size.Height = 0 Or Me.Size.Width = 0 Then
            Me.SuspendLayout()
            Me.Height = 400
            Me.Width = 500
            My.Settings.frmFeedlotSize = Me.Size
        Else
            My.Settings.frmFeedlotSize = Me.Size
        End If
        My.Settings.Save()
    End Sub
    Private Sub SaveFormLocation()
        My.Settings.frmFeedlotLocation = Me.Location
        My.Settings.Save()
    End Sub
    Private Sub SaveFormState()
        ' Minimized is saved as Normal so that the next open shows the window.
        If Me.WindowState = FormWindowState.Minimized Then
            My.Settings.frmFeedlotState = FormWindowState.Normal
        Else
            My.Settings.frmFeedlotState = Me.WindowState
        End If
        My.Settings.Save()
    End Sub
#End Region 'Setup Form Size/Location/State
#Region "ToolTips"
    Private Sub SetupToolTips()
    End Sub
#End Region 'ToolTips
#Region "Data Load and Refresh"
    Private Sub LoadFeedlots()
        ' The first item in date-descending order becomes current. If the list is empty, a
        ' placeholder named "New Feedlot" dated today is created and added, so CurFeedlot is never
        ' left unset here.
        Feedlots = FillFeedlots("", True, DBSortOrder.DateDescending)
        If Feedlots.Count > 0 Then
            CurFeedlot = Feedlots.First
        Else
            CurFeedlot = New clsFarm("New Feedlot", Today)
            Feedlots.Add(CurFeedlot)
        End If
    End Sub
#End Region
#Region "FpSpread Setup"
    Public Sub SetupFpSpread()
        ' Row headers, cell types and tags are applied here before the With block below sets
        ' RowCount to 17.
        SetupButtonCellTypes()
        SetupComboCellTypes()
        SetupRowHeaderCols()
        SetupFeedlotTags()
        With fpsFeedlot
            .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.FloatingFocusOnly
            .HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .Font = My.Settings.ProgramFont
        End With
        With fpsvFeedlot
            ' With Protect on, rows marked Locked (the last-updated row) cannot be edited and are
            ' drawn in the locked colour.
            .Protect = True
            .LockForeColor = My.Settings.LockedCellForegroundColor
            .RowCount = 17
            .ColumnCount = 1
            .SetColumnWidth(0, 200)
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor
            .Cells(0, 0, .Rows.Count - 1, .Columns.Count - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(0, 0, .Rows.Count - 1, .Columns.Count - 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            .Rows(0, .Rows.Count - 1).Resizable = True
            .Columns(0, .Columns.Count - 1).Resizable = True
        End With
    End Sub
    Private Sub SetupInputMap()
        Dim IM As New FarPoint.Win.Spread.InputMap
        ' Enter is remapped to move down a row whenever focus is inside the spread.
        IM = fpsFeedlot.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        IM.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
    End Sub
    Private Sub SetupButtonCellTypes()
    End Sub
    Private Sub SetupComboCellTypes()
    End Sub
    Public Sub SetupRowHeaderCols()
        With fpsvFeedlot
            .RowHeader.ColumnCount = 1
            .RowHeaderAutoText = HeaderAutoText.Blank
            .RowHeader.Columns(0).Width = 125
        End With
        SetupFeedlotRowHeaders()
    End Sub
    Private Sub SetupFeedlotTags()
        ' Each tag must be the exact name of a settable clsFarm property. CallByName uses it to
        ' set the value, and DBEditFeedlot receives it as the field name.
        Dim FRow As Int32 = FeedlotRowsStart
        With fpsvFeedlot
            .Rows(FRow).Tag = "FeedlotName"
            FRow += 1
            .Rows(FRow).Tag = "FeedlotType"
            FRow += 1
            .Rows(FRow).Tag = "OwnerName"
            FRow += 1
            .Rows(FRow).Tag = "ContactName"
            FRow += 1
            .Rows(FRow).Tag = "Address"
            FRow += 1
            .Rows(FRow).Tag = "Address2"
            FRow += 1
            .Rows(FRow).Tag = "City"
            FRow += 1
            .Rows(FRow).Tag = "State"
            FRow += 1
            .Rows(FRow).Tag = "Zip"
            FRow += 1
            .Rows(FRow).Tag = "Country"
            FRow += 1
            .Rows(FRow).Tag = "Phone"
            FRow += 1
            .Rows(FRow).Tag = "Phone2"
            FRow += 1
            .Rows(FRow).Tag = "CellPhone"
            FRow += 1
            .Rows(FRow).Tag = "Fax"
            FRow += 1
            .Rows(FRow).Tag = "Email"
            FRow += 1
            .Rows(FRow).Tag = "Formulator"
            FRow += 1
            .Rows(FRow).Tag = "LastUpdateDate"
            ' The counter ends at 0 + 16 = 16, the final row.
            LastUpdateDateRow = FRow
        End With
    End Sub
    Private Sub SetupFeedlotRowHeaders()
        Dim RHCol As Int32 = 0
        Dim Row As Int32


        fpsvFeedlot.RowHeaderAutoText = HeaderAutoText.Blank
        With fpsvFeedlot
            Row = FeedlotRowsStart
            ' Row 0 holds the name, shown in the emphatic font. Row 1 gets the feedlot-type combo.
            ' Rows 2 to 15 take plain text.
            .Rows(Row).CellType = GeneralTextCT
            .Rows(Row).Font = My.Settings.ProgramFontEmphatic
            Row += 1
            .Rows(Row).CellType = comboFeedlotTypesCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            .Rows(Row).CellType = GeneralTextCT
            Row += 1
            ' The last-updated row shows a date and is locked, so it changes only through the
            ' update code.
            .Rows(Row).CellType = GeneralCellAsDateCT
            .Rows(Row).Locked = True
        End With
        With fpsvFeedlot.RowHeader
            Row = FeedlotRowsStart
            .Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
            .Cells(Row, RHCol).Value = RM.GetString("Feedlot Name")
            .Rows(Row).Font = My.Settings.ProgramFontEmphatic
            Row += 1
            ' Every header after the first gets the indent prefix, so the fields appear nested
            ' under Feedlot Name.
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Feedlot Type")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Owner Name")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Contact Name")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Address 1")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Address 2")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("City")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("State")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Zip")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Country")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Phone")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Phone 2")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Cell Phone")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Fax")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Email")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Formulator")
            Row += 1
            .Cells(Row, RHCol).Value = RowHeaderIndentStr & RM.GetString("Last Updated")
            ' Row is 16 here, so edits are accepted in rows 0 through 16.
            FeedlotRowsExpandedEnd = Row
        End With
    End Sub
#End Region 'FpSpread Setup
#Region "Populate FpSpread"
    Private Sub PopulateFeedlotRows(ByVal FL As clsFarm)
        ' Col starts one below FeedlotColsStart and is incremented once before use, so every value
        ' goes into column 0.
        Dim Col As Int32 = FeedlotColsStart - 1
        Dim ColCt As Int32 = -1
        Dim Row As Int32

        With fpsvFeedlot
            Row = FeedlotRowsStart
            Col += 1
            .Cells(Row, Col).Value = FL.FeedlotName
            Row += 1
            .Cells(Row, Col).CellType = comboFeedlotTypesCT
            ' The stored type is translated for display. FeedlotDataChanged maps it back to the
            ' English item before saving.
            .Cells(Row, Col).Value = RM.GetString(FL.FeedlotType)
            Row += 1
            .Cells(Row, Col).Value = FL.OwnerName
            Row += 1
            .Cells(Row, Col).Value = FL.ContactName
            Row += 1
            .Cells(Row, Col).Value = FL.Address
            Row += 1
            .Cells(Row, Col).Value = FL.Address2
            Row += 1
            .Cells(Row, Col).Value = FL.City
            Row += 1
            .Cells(Row, Col).Value = FL.State
            Row += 1
            .Cells(Row, Col).Value = FL.Zip
            Row += 1
            .Cells(Row, Col).Value = FL.Country
            Row += 1
            .Cells(Row, Col).Value = FL.Phone
            Row += 1
            .Cells(Row, Col).Value = FL.Phone2
            Row += 1
            .Cells(Row, Col).Value = FL.CellPhone
            Row += 1
            .Cells(Row, Col).Value = FL.Fax
            Row += 1
            .Cells(Row, Col).Value = FL.Email
            Row += 1
            .Cells(Row, Col).Value = FL.Formulator
            Row += 1
            .Cells(Row, Col).Value = FL.LastUpdateDate

            ' Heights are applied across rows 0 to 16, scaled by the user's row-height multiplier.
            SetRowHeights(fpsvFeedlot, FeedlotRowsStart, FeedlotRowsExpandedEnd, My.Settings.RowHeightMultiplier)
        End With
        txtNotes.Text = FL.Comments
    End Sub
#End Region 'Populate FpSpread
#Region "Data Update/Save"
    Private Sub fpsFeedlot_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fpsFeedlot.Change
        Dim Col As Int32 = e.Column
        Dim Row As Int32 = e.Row

        ' Edits are saved only for cells inside the feedlot block, rows 0 to 16 of column 0.
        If Row >= FeedlotRowsStart And Row <= FeedlotRowsExpandedEnd And Col >= FeedlotColsStart And Col <= FeedlotColsEnd Then
            FeedlotDataChanged(Row, Col)
        End If
        ' The cursor moves down one row after every change, whether or not it was saved.
        fpsvFeedlot.SetActiveCell(Row + 1, Col)
    End Sub
    Public Sub FeedlotDataChanged(ByVal ChangedRow As Int32, ByVal ChangedCol As Int32)
        Dim TagName As String = CStr(fpsvFeedlot.Rows(ChangedRow).Tag)
        ' A row without a tag has no property to map to, so the user is told and nothing is saved.
        If String.IsNullOrEmpty(TagName) Then
            MessageBox.Show(RM.GetString("You have edited a cell that should not be edited.") & vbNewLine & vbNewLine &
                            RM.GetString("Any changes will be discarded."),
                            RM.GetString("Cell Not Editable"),
                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk,
                            MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Dim WhereNam As String
        Dim WhereVal As Int64
        Dim QueryName As Object
        Dim QueryValueOld As Object
        Dim QueryValueNew As Object

        With CurFeedlot
            ' Name and ID are read before the property is set. When the name row itself is edited,
            ' WhereNam therefore still holds the name the record had before the edit.
            WhereNam = .FeedlotName
            WhereVal = .FeedlotID
            ' Despite its name, this holds the value just typed into the cell, because the Change
            ' event fires after the edit.
            QueryValueOld = fpsvFeedlot.Cells(ChangedRow, ChangedCol).Value
        End With

        If TagName = "FeedlotType" Then
            ' The displayed, translated type is turned back into its English item so the stored
            ' value does not depend on the language.
            QueryValueOld = GetEnglishItem(comboFeedlotTypesCT, CStr(QueryValueOld))
        End If
        If IsNothing(QueryValueOld) Then
            Exit Sub
        End If

        ' If the value cannot be converted for this field, the method returns before either the
        ' object or the database is touched.
        QueryValueNew = ConvertValue(TagName, 2, QueryValueOld)
        If IsNothing(QueryValueNew) Then
            Exit Sub
        End If

        ' The property whose name matches the row tag is set on CurFeedlot, and then the same
        ' field is written to the database for that name and ID.
        QueryName = CallByName(CurFeedlot, TagName, CallType.[Set], QueryValueNew)
        DBEditFeedlot(WhereNam, TagName, QueryValueNew, WhereVal)
        ' The grid cell and the object both get the new time stamp, so the locked row matches the
        ' record without reloading.
        fpsvFeedlot.Cells(LastUpdateDateRow, FeedlotColsStart).Value = Now()
        CurFeedlot.LastUpdateDate = Now()
        SetRelatedFormsRefreshStatus()
    End Sub
    Public Sub SetFeedlotName(ByVal FeedlotName As String)
        ' Only the grid cell is updated here, not CurFeedlot or the database.
        fpsvFeedlot.Cells(FeedlotRowsStart, FeedlotColsStart).Value = FeedlotName
    End Sub
    ''' <summary>
    ''' Rebuilds cell types and headers and refills every row from CurFeedlot, inside a suspended
    ''' layout. Row tags and grid options are left as they were.
    ''' </summary>
    Public Sub ReDrawForm()
        fpsFeedlot.SuspendLayout()

        SetupButtonCellTypes()
        SetupComboCellTypes()
        SetupRowHeaderCols()
        PopulateFeedlotRows(CurFeedlot)

        fpsFeedlot.ResumeLayout()
    End Sub
    Private Sub txtNotes_Leave(sender As Object, e As EventArgs) Handles txtNotes.Leave
        Dim TagName As String = "Comments"
        Dim WhereNam As String
        Dim WhereVal As Int64
        Dim QueryName As Object
        Dim QueryValueNew As Object

        ' Nothing is saved unless the text changed since the last save. The flag is cleared at the
        ' end, so leaving the box again does not write a second time.
        If txtNotes.Modified = False Then Exit Sub
        'Set object variables to current feedlot information
        With CurFeedlot
            WhereNam = .FeedlotName
            WhereVal = .FeedlotID
        End With
        QueryValueNew = txtNotes.Text
        'Set/save farm object
        QueryName = CallByName(CurFeedlot, TagName, CallType.[Set], QueryValueNew)
        DBEditFeedlot(WhereNam, TagName, QueryValueNew, WhereVal)
        fpsvFeedlot.Cells(LastUpdateDateRow, FeedlotColsStart).Value = Now()
        CurFeedlot.LastUpdateDate = Now()
        txtNotes.Modified = False
    End Sub
#End Region 'Data Update/Save
#Region "Setting Global Forms Refresh Status"
    Private Sub SetRelatedFormsRefreshStatus()
        ' The request is raised to ReDraw only when the cattle-groups form's pending level is
        ' lower, so a larger pending refresh is kept. If that form is not open, nothing is
        ' flagged.
        Dim Changes As RefreshWhat
        Changes = RefreshWhat.ReDraw
        If Not IsNothing(FormCattleGroups) Then
            If CInt(Changes) > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = CInt(Changes)
        End If
    End Sub
#End Region
#Region "Closing Events"
    Private Sub frmFarm_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Clearing the global reference lets other code see that the feedlot form is no longer
        ' open.
        FormFeedlot = Nothing
    End Sub
#End Region
    Private Sub frmFarm_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter, MyBase.GotFocus
        ' Handles both Enter and GotFocus, so this form comes to the front whenever it becomes
        ' active.
        Me.BringToFront()
    End Sub

End Class
