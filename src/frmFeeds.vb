Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' The feed list of the open feedlot (FeedData table). One row per feed of the global Feeds that
''' passes the feed-type selector, in name order. Column 0 holds the Edit button, and the Tag of
''' every later column is the clsFeed property and DBEditFeed field it shows.
''' </summary>
Public Class frmFeeds
    Private FormShown As Boolean = False
    ''' <summary>
    ''' While True, the selector's SelectedIndexChanged handler does nothing.
    ''' </summary>
    Private PopulatingComboBox As Boolean = False
    ''' <summary>
    ''' The feeds shown, in row order from FeedRowsStart. Row tags hold their FeedIDs.
    ''' </summary>
    Private CurrentFeeds As New List(Of clsFeed)
    Private FeedRowsStart As Integer = 0
    Private EditFeedCol As Integer = 0
    Private FeedColsStart As Integer = 1
    ''' <summary>
    ''' Set by SetupColumns. The last column is the locked Last Updated column.
    ''' </summary>
    Private FeedColsEnd As Integer
    Private LastUpdateColNum As Integer
    Private btnEditFeedCT As New ButtonCellType

    ''' <summary>
    ''' Other forms raise this to ask for a refresh: 2 redraws, 3 reloads the feeds and redraws.
    ''' frmFeeds_Enter acts on it, then sets it back to None.
    ''' </summary>
    Public Property RefreshWht As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Screen Form Tasks"
    Private Sub frmFeeds_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without an open feedlot there is no feed table to list, so the screen closes again.
        If IsNothing(CurFeedlot) Then
            MessageBox.Show(RM.GetString("No Feedlot is open.") & vbCrLf & vbCrLf & RM.GetString("Please open or create a Feedlot and try again."),
                            RM.GetString("Data Missing"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        Dim OrgColor As Color = FormMain.TSSLabelMain.BackColor
        FormMain.TSSLabelMain.Text = RM.GetString("Loading Feeds Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki
        Me.Font = My.Settings.ProgramFont

        SetupFormText()
        PopulatingComboBox = True
        PopulateFeedTypesSelectorCombo(comboFeedTypes, "ALL")
        PopulatingComboBox = False
        LoadFeeds()
        ReDrawForm()

        FormMain.TSSLabelMain.BackColor = OrgColor
        FormMain.TSSLabelMain.Text = ""
    End Sub

    Private Sub SetupFormText()
        Me.Text = RM.GetString("Feeds")
        lblFeedTypes.Text = RM.GetString("Feed Types")
        TSBCreateFeed.Text = RM.GetString("Create Feed")
        TSBRenameFeed.Text = RM.GetString("Rename Feed")
        TSBDeleteFeed.Text = RM.GetString("Delete Feed")
        TSBImportFeeds.Text = RM.GetString("Import Feeds")
        TSBCreateFeed.ToolTipText = RM.GetString("Create Feed")
        TSBRenameFeed.ToolTipText = RM.GetString("Rename the selected Feed")
        TSBDeleteFeed.ToolTipText = RM.GetString("Delete the selected Feed")
        TSBImportFeeds.ToolTipText = RM.GetString("Import Feeds from feedbanks or the Feed Library")
    End Sub

    Private Sub frmFeeds_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FormShown = True
    End Sub

    Private Sub frmFeeds_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' A maximized window is turned into a normal window at the origin, sized to MaxSize.
        If FormShown AndAlso Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.Location = New Point(0, 0)
            Me.Size = AppearanceFunctions.MaxSize()
        End If
    End Sub

    Private Sub frmFeeds_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter, MyBase.GotFocus, MyBase.Activated
        Select Case RefreshWht
            Case RefreshWhat.ReLoad
                LoadFeeds()
                ReDrawForm()
            Case RefreshWhat.ReDraw
                ReDrawForm()
        End Select
        RefreshWht = RefreshWhat.None
        Me.BringToFront()
    End Sub

    Private Sub frmFeeds_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' OpenFormOfSpecifiedType reuses the variable while it is not Nothing.
        FormFeeds = Nothing
    End Sub
#End Region

#Region "Data Load"
    ''' <summary>
    ''' The global Feeds is filled here, because mod_Actions (and so frmImportFeeds) uses it.
    ''' </summary>
    Private Sub LoadFeeds()
        Feeds = FillFeeds(0, "", "", "", "", 0, "", "GetAllFeeds", DBSortOrder.NameAscending)
        FilterFeeds()
    End Sub

    ''' <summary>
    ''' Selector index 0 is ALL and 1 is NONE; any other item is a translated feed type.
    ''' </summary>
    Private Sub FilterFeeds()
        CurrentFeeds = New List(Of clsFeed)
        If IsNothing(Feeds) Then Exit Sub
        Select Case comboFeedTypes.SelectedIndex
            Case -1, 0
                CurrentFeeds.AddRange(Feeds)
            Case 1
            Case Else
                CurrentFeeds.AddRange(Feeds.Where(Function(f) RM.GetString(f.FeedType) = comboFeedTypes.Text))
        End Select
    End Sub

    Private Sub comboFeedTypes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboFeedTypes.SelectedIndexChanged
        If PopulatingComboBox Then Exit Sub
        ' Read from the file: other screens replace the shared Feeds, and this screen's edits
        ' are made to its own feed objects.
        LoadFeeds()
        ReDrawForm()
    End Sub
#End Region

#Region "FpSpread Setup and Populate"
    ''' <summary>
    ''' Rebuilds headers (in the current units), cell types and values from CurrentFeeds, then
    ''' selects the feed saved in My.Settings.CurrentFeedID.
    ''' </summary>
    Public Sub ReDrawForm()
        fpsFeeds.SuspendLayout()

        btnEditFeedCT.Text = RM.GetString("Edit")
        btnEditFeedCT.ButtonColor2 = SystemColors.ButtonFace
        btnEditFeedCT.TwoState = False
        With fpsFeeds
            .HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded
            .VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded
            .Font = My.Settings.ProgramFont
        End With
        With fpsvFeeds
            .Protect = True
            .SheetName = RM.GetString("Feeds")
            .LockForeColor = My.Settings.LockedCellForegroundColor
            ' Emptying the sheet first drops the values and row tags of the previous list.
            .RowCount = 0
            .RowCount = FeedRowsStart + CurrentFeeds.Count
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor
            .RowHeader.ColumnCount = 1
            .RowHeaderAutoText = HeaderAutoText.Blank
            .RowHeader.Columns(0).Width = 20
            ' The Edit button and the name stay in place during horizontal scrolling.
            .FrozenColumnCount = FeedColsStart + 1
        End With
        SetupColumns()
        PopulateFeedRows()
        AppearanceFunctions.ExtendAllColumns(fpsFeeds, 0, New List(Of Integer) From {EditFeedCol})
        SelectFeed(My.Settings.CurrentFeedID)

        fpsFeeds.ResumeLayout()
    End Sub

    Private Sub SetupColumns()
        Dim PriceUnits As String = "(" & My.Settings.CurrencyUnits & If(My.Settings.Metric, "/MT)", "/Ton)")
        Dim EnergyUnits As String = "(" & RM.GetString(If(My.Settings.EnergyUnits = "Mcal", "Mcal", "MJ") & If(My.Settings.Metric, "/kg", "/lb")) & ")"
        Dim DensityUnits As String = "(" & RM.GetString(If(My.Settings.Metric, "kg/cu. m", "lbs/cu. ft")) & ")"
        Dim PerDM As String = RM.GetString("(%DM)")
        ' One line per column, in column order: tag, cell type, header, units. The cell types are
        ' the ones frmFeedPricing uses for the same tags.
        Dim Cols As Object(,) = {
            {"FeedName", GeneralTextCT, "Feed Name", ""},
            {"FeedType", comboFeedTypeCT, "Feed Type", ""},
            {"WorkingPrice", FeedPriceCT, "Price", PriceUnits},
            {"DM", FeedDMCT, "DM", "%"},
            {"CP", FeedCPCT, "CP", PerDM},
            {"NDF", FeedValAsPerDMCT, "NDF", PerDM},
            {"EE", FeedValAsPerDMCT, "EE", PerDM},
            {"Inputted_TDN", FeedTDNCT, "Input TDN", PerDM},
            {"Inputted_NEm", FeedNECT, "Input NEm", EnergyUnits},
            {"Inputted_NEg", FeedNECT, "Input NEg", EnergyUnits},
            {"Ca", FeedValAsPerDMCT, "Ca", PerDM},
            {"P", FeedValAsPerDMCT, "P", PerDM},
            {"Density", FeedDensityCT, "Density", DensityUnits},
            {"Source", GeneralTextCT, "Source", ""},
            {"SourceID", GeneralTextCT, "Source ID", ""},
            {"Mill_ID", GeneralTextCT, "Mill ID", ""},
            {"LastUpdateDate", GeneralDateTimeCT, "Last Updated", ""}}

        With fpsvFeeds
            .ColumnCount = FeedColsStart + Cols.GetLength(0)
            .ColumnHeader.RowCount = 2
            .ColumnHeader.AutoText = HeaderAutoText.None
            .ColumnHeader.Rows(0).Font = My.Settings.ProgramFontEmphatic
            .Columns(EditFeedCol).Tag = "EditFeed"
            .Columns(EditFeedCol).CellType = btnEditFeedCT
            .Columns(EditFeedCol).Locked = False
            For i As Integer = 0 To Cols.GetUpperBound(0)
                Dim c As Integer = FeedColsStart + i
                .Columns(c).Tag = Cols(i, 0)
                .Columns(c).CellType = Cols(i, 1)
                .Columns(c).Locked = False
                If Cols(i, 1) Is GeneralTextCT Or Cols(i, 1) Is comboFeedTypeCT Then
                    .Columns(c).HorizontalAlignment = CellHorizontalAlignment.Left
                Else
                    .Columns(c).HorizontalAlignment = CellHorizontalAlignment.Right
                End If
                .ColumnHeader.Cells(0, c).Value = RM.GetString(CStr(Cols(i, 2)))
                .ColumnHeader.Cells(1, c).Value = Cols(i, 3)
            Next
            FeedColsEnd = .ColumnCount - 1
            LastUpdateColNum = FeedColsEnd
            .Columns(LastUpdateColNum).Locked = True
        End With
    End Sub

    Private Sub PopulateFeedRows()
        Dim r As Integer = FeedRowsStart
        With fpsvFeeds
            For Each Fd As clsFeed In CurrentFeeds
                .Rows(r).Tag = Fd.FeedID
                For c As Integer = FeedColsStart To FeedColsEnd
                    .Cells(r, c).Value = GetDisplayValue(Fd, CStr(.Columns(c).Tag))
                Next
                r += 1
            Next
            If .RowCount > 0 Then SetRowHeights(fpsvFeeds, 0, .RowCount - 1, My.Settings.RowHeightMultiplier)
        End With
    End Sub

    ''' <summary>
    ''' Feed types are stored in English and shown translated. Energies also follow EnergyUnits,
    ''' as in frmFeedPricing; ConvertValue does the per-weight, per-ton and density units.
    ''' </summary>
    Private Function GetDisplayValue(Fd As clsFeed, ColTag As String) As Object
        Select Case ColTag
            Case "FeedName"
                Return Fd.Name
            Case "FeedType"
                Return RM.GetString(Fd.FeedType)
            Case "Inputted_NEm", "Inputted_NEg"
                Return DisplayEnergy(ConvertValue(ColTag, ToDisplayUnits, CallByName(Fd, ColTag, CallType.Get)))
            Case Else
                Return ConvertValue(ColTag, ToDisplayUnits, CallByName(Fd, ColTag, CallType.Get))
        End Select
    End Function

    Private Function RowFeed(ByVal Row As Integer) As clsFeed
        If Row < FeedRowsStart Or Row >= fpsvFeeds.RowCount Then Return Nothing
        Dim ID As Long = CLng(fpsvFeeds.Rows(Row).Tag)
        Return CurrentFeeds.Find(Function(f) f.FeedID = ID)
    End Function

    Private Sub SelectFeed(ByVal FeedID As Long)
        Dim Idx As Integer = CurrentFeeds.FindIndex(Function(f) f.FeedID = FeedID)
        If Idx < 0 Then Exit Sub
        fpsvFeeds.SetActiveCell(FeedRowsStart + Idx, FeedColsStart)
        fpsFeeds.ShowRow(0, FeedRowsStart + Idx, VerticalPosition.Center)
    End Sub
#End Region

#Region "Data Update/Save"
    Private Sub fpsFeeds_Change(sender As Object, e As ChangeEventArgs) Handles fpsFeeds.Change
        If e.Row >= FeedRowsStart And e.Row < FeedRowsStart + CurrentFeeds.Count And e.Column >= FeedColsStart And e.Column <= FeedColsEnd Then
            FeedDataChanged(e.Row, e.Column)
        End If
    End Sub

    ''' <summary>
    ''' The cell already holds the edited value. It is converted back to stored units, set on the
    ''' feed through the column tag and saved with DBEditFeed. A refused name or type puts the old
    ''' value back.
    ''' </summary>
    Private Sub FeedDataChanged(ByVal Row As Integer, ByVal Col As Integer)
        Dim ColTag As String = CStr(fpsvFeeds.Columns(Col).Tag)
        Dim Fd As clsFeed = RowFeed(Row)
        Dim NewValue As Object = fpsvFeeds.Cells(Row, Col).Value
        If IsNothing(Fd) Or String.IsNullOrEmpty(ColTag) Then Exit Sub

        Select Case ColTag
            Case "FeedName"
                NewValue = Trim(CStr(NewValue))
                If Not IsAcceptableFeedName(CStr(NewValue), Fd.FeedID) Then NewValue = Nothing
            Case "FeedType"
                NewValue = GetEnglishItem(comboFeedTypeCT, CStr(NewValue))
                If NewValue = "" Then NewValue = Nothing
            Case "Inputted_NEm", "Inputted_NEg"
                If IsNumeric(NewValue) Then NewValue = ConvertValue(ColTag, FromDisplayUnits, RetrieveEnergy(NewValue))
            Case Else
                NewValue = ConvertValue(ColTag, FromDisplayUnits, NewValue)
        End Select
        If IsNothing(NewValue) Then
            fpsvFeeds.Cells(Row, Col).Value = GetDisplayValue(Fd, ColTag)
            Exit Sub
        End If

        Dim OldL1_per_TDN_1X As Single = Fd.L1_per_TDN_1X
        Try
            CallByName(Fd, If(ColTag = "FeedName", "Name", ColTag), CallType.Set, NewValue)
        Catch ex As Exception
            ' clsFeed rejects some out-of-range values with an exception.
            MessageBox.Show(RM.GetString("The value entered is not valid.") & vbCrLf & vbCrLf & ex.Message, RM.GetString("Invalid Value"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            fpsvFeeds.Cells(Row, Col).Value = GetDisplayValue(Fd, ColTag)
            Exit Sub
        End Try
        Fd.LastUpdateDate = Now
        Fd.LastEditedBy = My.Settings.UserID
        ' The TDN-based values are saved too when this edit changed them.
        DBEditFeed(Fd, ColTag, NewValue, My.Settings.UserID, Fd.L1_per_TDN_1X <> OldL1_per_TDN_1X)
        fpsvFeeds.Cells(Row, LastUpdateColNum).Value = Fd.LastUpdateDate

        Select Case ColTag
            Case "FeedName", "Source", "SourceID", "Mill_ID"
                ' Recipe feed rows carry the name and IDs, so they follow the change. A rename
                ' also re-sorts the list.
                DBUpdateProFeedIDInRecipeFeeds(Fd)
                If ColTag = "FeedName" Then
                    FeedsChanged(Fd)
                    Exit Sub
                End If
            Case "WorkingPrice"
                Fd.Price_LastUpdateDate = Now
                DBEditFeed(Fd, "Price_LastUpdateDate", Fd.Price_LastUpdateDate, My.Settings.UserID, False)
        End Select
        SetRelatedFormsRefreshStatus()
    End Sub

    Private Sub fpsFeeds_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fpsFeeds.ButtonClicked
        If e.Column <> EditFeedCol Then Exit Sub
        Dim Fd As clsFeed = RowFeed(e.Row)
        If IsNothing(Fd) Then Exit Sub
        SaveCurrentFeed(Fd)
        ' frmEditFeed copies CurFeed when it loads and raises this form's RefreshWht on OK.
        CurFeed = Fd
        OpenFormOfSpecifiedType("frmEditFeed", False, False)
    End Sub

    Private Sub TSBCreateFeed_Click(sender As Object, e As EventArgs) Handles TSBCreateFeed.Click
        Dim NewFeedName As String = AskForFeedName(RM.GetString("Please enter a name for the new Feed"), RM.GetString("New Feed Name"), 0)
        If NewFeedName = "" Then Exit Sub

        Dim NewFeed As New clsFeed(NewFeedName)
        NewFeed.Source = GetProSource()
        NewFeed.SourceID = GetProSourceID()
        NewFeed.Mill_ID = GetProMill_ID()
        NewFeed.LastEditedBy = My.Settings.UserID
        DBAddFeed(NewFeed)
        ' A new feed has no type yet, so it shows only under ALL.
        PopulatingComboBox = True
        comboFeedTypes.SelectedIndex = 0
        PopulatingComboBox = False
        FeedsChanged(NewFeed)
    End Sub

    Private Sub TSBRenameFeed_Click(sender As Object, e As EventArgs) Handles TSBRenameFeed.Click
        Dim Fd As clsFeed = RowFeed(fpsvFeeds.ActiveRowIndex)
        If IsNothing(Fd) Then Exit Sub
        Dim NewName As String = AskForFeedName(RM.GetString("Please enter a new name for the Feed"), Fd.Name, Fd.FeedID)
        If NewName = "" Or NewName = Fd.Name Then Exit Sub

        Fd.Name = NewName
        Fd.LastUpdateDate = Now
        DBEditFeed(Fd, "FeedName", NewName, My.Settings.UserID, False)
        DBUpdateProFeedIDInRecipeFeeds(Fd)
        FeedsChanged(Fd)
    End Sub

    ''' <summary>
    ''' A feed that any recipe uses is not deleted; the message lists those recipes. This is the job
    ''' of frmFeedPricing's ConfirmDeleteFeed/HandleDeleteFeed, which are private to that form.
    ''' </summary>
    Private Sub TSBDeleteFeed_Click(sender As Object, e As EventArgs) Handles TSBDeleteFeed.Click
        Dim Fd As clsFeed = RowFeed(fpsvFeeds.ActiveRowIndex)
        If IsNothing(Fd) Then Exit Sub

        Dim RecipesFeedIsIn As List(Of String) = DBGetRecipesContainingFeed("RecipeName", Fd.FeedID)
        If RecipesFeedIsIn.Count > 0 Then
            MessageBox.Show(RM.GetString("The Feed") & " '" & Fd.Name & "' " & RM.GetString("is used in the Recipes listed below:") & vbCrLf & vbCrLf &
                            vbTab & String.Join(vbCrLf & vbTab, RecipesFeedIsIn.Distinct().Take(15)) & vbCrLf & vbCrLf &
                            RM.GetString("You cannot delete it until it is removed from those Recipes."),
                            RM.GetString("Cannot Delete Feed"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(RM.GetString("Are you sure you want to Delete the Feed") & " '" & Fd.Name & "'? ", RM.GetString("Confirm Delete Feed"),
                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub

        DBDeleteFeedFromRecipeFeeds(Fd.FeedID)
        DBDeleteFeed(Fd.FeedID)
        FeedsChanged()
    End Sub

    Private Sub TSBImportFeeds_Click(sender As Object, e As EventArgs) Handles TSBImportFeeds.Click
        ' frmImportFeeds raises this form's RefreshWht after an import.
        Me.Cursor = Cursors.WaitCursor
        OpenFormOfSpecifiedType("frmImportFeeds", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns "" when the user cancels; a refused name is asked for again.
    ''' </summary>
    Private Function AskForFeedName(ByVal Prompt As String, ByVal NewName As String, ByVal OwnFeedID As Long) As String
        Do
            NewName = InputBox(Prompt, RM.GetString("Enter New Feed Name"), NewName)
            If NewName = "" Then Return ""
            NewName = Trim(NewName)
            If IsAcceptableFeedName(NewName, OwnFeedID) Then Return NewName
        Loop
    End Function

    ''' <summary>
    ''' Refuses, with a message, a blank name, one with a dash, comma or quote (IsValidFeedName), and
    ''' one another feed (FeedID other than OwnFeedID) already has.
    ''' </summary>
    Private Function IsAcceptableFeedName(ByVal NewName As String, ByVal OwnFeedID As Long) As Boolean
        Dim Msg As String = ""
        If Trim(NewName) = "" Then
            Msg = RM.GetString("Feed Name cannot be blank.")
        ElseIf Not IsValidFeedName(NewName, False) Then
            Msg = RM.GetString("InvalidCharactersUsed")
        ElseIf Feeds.Exists(Function(f) f.Name = NewName And f.FeedID <> OwnFeedID) Then
            Msg = RM.GetString("The Feed name you entered already exists.")
        End If
        If Msg = "" Then Return True
        MsgBox(Msg & vbCrLf & vbCrLf & RM.GetString("Please select another."), MsgBoxStyle.Information, RM.GetString("Invalid Feed Name"))
        Return False
    End Function

    Private Sub SaveCurrentFeed(ByVal Fd As clsFeed)
        My.Settings.CurrentFeedID = Fd.FeedID
        My.Settings.CurrentFeedName = Fd.Name
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' After an add, rename or delete: reloads and redraws on Fd (when given) and flags the other
    ''' screens that show feeds.
    ''' </summary>
    Private Sub FeedsChanged(Optional ByVal Fd As clsFeed = Nothing)
        If Not IsNothing(Fd) Then SaveCurrentFeed(Fd)
        LoadFeeds()
        ReDrawForm()
        SetRelatedFormsRefreshStatus()
    End Sub
#End Region

#Region "Setting Global Forms Refresh Status"
    ''' <summary>
    ''' Raises each open form's RefreshWht to ReLoad and never lowers it. Day Steps is flagged only
    ''' in Projection mode.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus()
        Dim rw As RefreshWhat = RefreshWhat.ReLoad

        If Not IsNothing(FormRecipe) Then If CInt(rw) > FormRecipe.RefreshWht Then FormRecipe.RefreshWht = CInt(rw)
        If Not IsNothing(FormFeedPricing) Then If CInt(rw) > FormFeedPricing.RefreshWht Then FormFeedPricing.RefreshWht = CInt(rw)
        If Not IsNothing(FormCattleGroups) Then If CInt(rw) > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = CInt(rw)
        If Not IsNothing(FormSimulation) Then If CInt(rw) > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = CInt(rw)
        If My.Settings.ProgramMode = "Projection" Then
            If Not IsNothing(FormDaySteps) Then If CInt(rw) > FormDaySteps.RefreshWht Then FormDaySteps.RefreshWht = CInt(rw)
        End If
    End Sub
#End Region

End Class
