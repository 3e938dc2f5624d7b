Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Economic Template editor. It creates, copies, renames, edits and deletes the named, dated
''' templates of the Economics table held in the global Economics list, and shows one template,
''' CurEconomics, in a one-column grid. Cattle groups copy a template when it is applied, so edits
''' here do not change groups that already use one.
''' </summary>
Public Class frmEconomics
    Private FormShown As Boolean = False
    ''' <summary>
    ''' False while no feedlot is open. DrawForm and SetCurrentEconomicTemplate then do nothing.
    ''' </summary>
    Private FeedlotLoaded As Boolean = False
    ''' <summary>
    ''' While True, comboEconomics_SelectedIndexChanged does nothing, so a rebind is not taken as a
    ''' user choice.
    ''' </summary>
    Private PopulatingComboBox As Boolean = False

    Private EconRowsStart As Int32 = 0
    ''' <summary>
    ''' Set by SetupEconomicsTags to the last row.
    ''' </summary>
    Private EconRowsEnd As Int32 = 0
    ''' <summary>
    ''' There is one data column, so only edits in column 0 are saved.
    ''' </summary>
    Private EconCol As Int32 = 0
    Private LastUpdateDateRow As Int32

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Screen Form Tasks"
    Private Sub frmEconomics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim OrgColor As Color = FormMain.TSSLabelMain.BackColor
        Me.Font = My.Settings.ProgramFont
        SetupFormText()

        ' Economics lives in the feedlot file. With none open there is nothing to edit, so the
        ' window closes once it has been shown.
        If currentFarm = "" Then
            MessageBox.Show(RM.GetString("Please open or create a Feedlot first."), RM.GetString("No Feedlot Open"),
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        FormMain.TSSLabelMain.Text = RM.GetString("Loading Economic Templates Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki

        Dim Econ As clsEconomics = LoadEconomics(My.Settings.CurrentEconomicsID)
        FeedlotLoaded = True
        SetupFpSpread()
        PopulateEconomicsCombo()
        ShowEconomics(Econ)

        fpsvEconomics.SetActiveCell(EconRowsStart + 1, EconCol)
        FormMain.TSSLabelMain.BackColor = OrgColor
        FormMain.TSSLabelMain.Text = ""
    End Sub

    Private Sub SetupFormText()
        Me.Text = RM.GetString("Economic Templates")
        lblEconomicsCombo.Text = RM.GetString("Economic Template")
        lblNotes.Text = RM.GetString("Notes")
        TSBCreateEconomics.Text = RM.GetString("Create Template")
        TSBCopyEconomics.Text = RM.GetString("Copy Template")
        TSBRenameEconomics.Text = RM.GetString("Rename Template")
        TSBDeleteEconomics.Text = RM.GetString("Delete Template")
        TSBCreateEconomics.ToolTipText = TSBCreateEconomics.Text
        TSBCopyEconomics.ToolTipText = TSBCopyEconomics.Text
        TSBRenameEconomics.ToolTipText = TSBRenameEconomics.Text
        TSBDeleteEconomics.ToolTipText = TSBDeleteEconomics.Text
    End Sub

    Private Sub frmEconomics_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        AppearanceFunctions.ExtendColumn(fpsEconomics, 999, 0)
        FormShown = True
    End Sub

    Private Sub frmEconomics_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If FormShown Then
            ' A maximized window is turned into a normal window at the origin, sized to MaxSize.
            If Me.WindowState = FormWindowState.Maximized Then
                Me.WindowState = FormWindowState.Normal
                Me.Location = New Point(0, 0)
                Me.Size = AppearanceFunctions.MaxSize()
            End If
            AppearanceFunctions.ExtendColumn(fpsEconomics, 0, 0)
        End If
    End Sub

    Private Sub frmEconomics_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter
        Me.BringToFront()
    End Sub

    Private Sub frmEconomics_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        SaveNotes()
    End Sub

    Private Sub frmEconomics_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ' Clears the shared reference, so OpenFormOfSpecifiedType creates a new window next time.
        FormEconomics = Nothing
    End Sub
#End Region

#Region "Data Load and Selection"
    ''' <summary>
    ''' Reloads Economics from the open feedlot, newest first, and returns the template with EconID,
    ''' else the first. Economics is never left empty: an "Empty Economics" template is added as
    ''' DBLoadEntireFeedlot does.
    ''' </summary>
    Private Function LoadEconomics(ByVal EconID As Long) As clsEconomics
        Economics = FillEconomics(0L, "", CStr(DefaultDate), DBGetWhichRows.AllRows, DBSortOrder.DateDescending)
        If Economics.Count <= 0 Then
            Dim TmpEcon As New clsEconomics(RM.GetString("Empty Econ"), DefaultDate)
            Economics.Add(TmpEcon)
            DBAddEconomics("Empty Economics", DefaultDate, TmpEcon)
        End If
        Dim Idx As Integer = Economics.FindIndex(Function(x) x.EconID = EconID)
        Return Economics(If(Idx < 0, 0, Idx))
    End Function

    ''' <summary>
    ''' Binds comboEconomics to Economics, as the Simulation screen binds its Economics selector.
    ''' Rebinding also refreshes the item texts after a rename. Callers then call ShowEconomics.
    ''' </summary>
    Private Sub PopulateEconomicsCombo()
        PopulatingComboBox = True
        comboEconomics.DataSource = Nothing
        comboEconomics.DataSource = Economics
        comboEconomics.ValueMember = "EconID"
        comboEconomics.DisplayMember = "NameAndDate"
        PopulatingComboBox = False
    End Sub

    ''' <summary>
    ''' Shows Econ, an item of Economics: selects it in the combo, records the choice in the same
    ''' settings the Simulation screen uses and redraws. Notes typed for the template shown before
    ''' are saved first.
    ''' </summary>
    Private Sub ShowEconomics(ByVal Econ As clsEconomics)
        SaveNotes()
        CurEconomics = Econ
        PopulatingComboBox = True
        comboEconomics.SelectedIndex = Economics.IndexOf(Econ)
        PopulatingComboBox = False
        My.Settings.CurrentEconID = CInt(CurEconomics.EconID)
        My.Settings.CurrentEconomicsID = CInt(CurEconomics.EconID)
        My.Settings.CurrentEconomicsName = CurEconomics.EconName
        My.Settings.CurrentEconomicsSelectedIndex = comboEconomics.SelectedIndex
        My.Settings.Save()
        DrawForm()
    End Sub

    ''' <summary>
    ''' Selects and shows the template with this EconID. Unknown IDs are ignored.
    ''' </summary>
    Public Sub SetCurrentEconomicTemplate(ByVal EconID As Long)
        If Not FeedlotLoaded Then Exit Sub
        Dim Idx As Integer = Economics.FindIndex(Function(x) x.EconID = EconID)
        If Idx < 0 Then Exit Sub
        ShowEconomics(Economics(Idx))
    End Sub

    Private Sub comboEconomics_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboEconomics.SelectedIndexChanged
        If PopulatingComboBox Or Not FeedlotLoaded Then Exit Sub
        If comboEconomics.SelectedIndex < 0 Then Exit Sub
        ShowEconomics(Economics(comboEconomics.SelectedIndex))
    End Sub
#End Region

#Region "FpSpread Setup"
    Private Sub SetupFpSpread()
        SetupEconomicsTags()
        With fpsEconomics
            .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.FloatingFocusOnly
            .HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .Font = My.Settings.ProgramFont
        End With
        With fpsvEconomics
            ' With Protect on, the locked name and last-updated rows cannot be edited. The name is
            ' changed with Rename, which checks it.
            .Protect = True
            .LockForeColor = My.Settings.LockedCellForegroundColor
            .ColumnCount = 1
            .SetColumnWidth(0, 150)
            .ColumnHeader.Visible = False
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor
            .Cells(0, 0, .RowCount - 1, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            .Cells(0, 0, .RowCount - 1, 0).VerticalAlignment = CellVerticalAlignment.Center
            .RowHeader.ColumnCount = 2
            .RowHeaderAutoText = HeaderAutoText.Blank
            .RowHeader.Columns(0).Width = 180
            .RowHeader.Columns(1).Width = 90
            .RowHeader.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
        End With
    End Sub

    ''' <summary>
    ''' Each tag names a clsEconomics property, which is also the column DBEditEconomics updates.
    ''' The row order here must match SetupEconomicsCellTypes, SetupEconomicsRowHeaders and
    ''' PopulateEconomicsRows.
    ''' </summary>
    Private Sub SetupEconomicsTags()
        Dim Tags() As String = {"EconName", "EconDate", "PurchasePrice", "YardageFee", "InterestOnAnimals", "InterestOnFeed",
                                "TruckingInFee", "ProcessingInFee", "NumImplants", "ImplantCost", "BetaAgonistUsed",
                                "SalePercentChoice", "SaleSelectPrice", "SaleChoicePrice", "TruckingOutFee", "SalesFee", "LastUpdateDate"}
        fpsvEconomics.RowCount = Tags.Length
        For RowNum As Integer = 0 To Tags.Length - 1
            fpsvEconomics.Rows(EconRowsStart + RowNum).Tag = Tags(RowNum)
        Next
        EconRowsEnd = EconRowsStart + Tags.Length - 1
        LastUpdateDateRow = EconRowsEnd
    End Sub

    ''' <summary>
    ''' Cell types are set again on every DrawForm, because SetupCellTypes rebuilds them when the
    ''' currency symbol or the units change.
    ''' </summary>
    Private Sub SetupEconomicsCellTypes()
        Dim CTs() As Object = {GeneralTextCT, GeneralCellAsDateCT, PurchasePriceCT, YardageFeeCT, InterestOnAnimalsCT, InterestOnFeedCT,
                               TruckingInFeeCT, ProcessingInFeeCT, NumImplantsCT, ImplantCostCT, GeneralCheckBoxCT,
                               SalePercentChoiceCT, SaleSelectPriceCT, SaleChoicePriceCT, TruckingOutFeeCT, SalesFeeCT, GeneralCellAsDateCT}
        With fpsvEconomics
            For RowNum As Integer = 0 To CTs.Length - 1
                .Rows(EconRowsStart + RowNum).CellType = CTs(RowNum)
            Next
            .Rows(EconRowsStart).Font = My.Settings.ProgramFontEmphatic
            ' Locks are set after the cell types, since setting a cell type can unlock a cell.
            .Rows(EconRowsStart).Locked = True
            .Rows(LastUpdateDateRow).Locked = True
        End With
    End Sub

    ''' <summary>
    ''' Labels go in the first row header column and units in the second, as on the Cattle Groups
    ''' screen. Per-weight prices follow ckgORcwt(), so the units change with the weight setting.
    ''' </summary>
    Private Sub SetupEconomicsRowHeaders()
        Dim PerWeight As String = "(" & CurrencySymbol & "/" & ckgORcwt() & ")"
        Dim PerHead As String = "(" & CurrencySymbol & "/" & RM.GetString("head") & ")"
        Dim APR As String = "(%" & RM.GetString("APR") & ")"
        Dim Labels() As String = {RM.GetString("Economics"), RM.GetString("Economics Date"), RM.GetString("Purchase Price"), RM.GetString("Yardage Fee"),
                                  RM.GetString("Interest Rate on Animals"), RM.GetString("Int Rate on Feed & Oper Exp"), RM.GetString("Trucking In Fee"),
                                  RM.GetString("Processing In Fee"), RM.GetString("Number of Implants"), RM.GetString("Implant Cost"), RM.GetString("Beta Agonist Used"),
                                  RM.GetString("Sale Percent Choice"), RM.GetString("Sale Select Price"), RM.GetString("Sale Choice Price"),
                                  RM.GetString("Trucking Out Fee"), RM.GetString("Sales Fee"), RM.GetString("Last Updated")}
        Dim Units() As String = {"", "", PerWeight, "(" & CurrencySymbol & "/" & RM.GetString("head/day") & ")", APR, APR,
                                 PerHead, PerHead, "", "(" & CurrencySymbol & "/" & RM.GetString("implant") & ")", "",
                                 "%", PerWeight, PerWeight, PerHead, PerHead, ""}
        With fpsvEconomics.RowHeader
            For RowNum As Integer = 0 To Labels.Length - 1
                .Cells(EconRowsStart + RowNum, 0).Value = If(RowNum = 0, "", RowHeaderIndentStr) & Labels(RowNum)
                .Cells(EconRowsStart + RowNum, 1).Value = Units(RowNum)
            Next
            .Cells(EconRowsStart, 0).Font = My.Settings.ProgramFontEmphatic
        End With
    End Sub
#End Region

#Region "Populate FpSpread"
    ''' <summary>
    ''' Purchase, Sale Select and Sale Choice prices go through ConvertValue to the display weight
    ''' unit. Fees and rates are shown as stored.
    ''' </summary>
    Private Sub PopulateEconomicsRows(ByVal Econ As clsEconomics)
        With fpsvEconomics
            For RowNum As Integer = EconRowsStart To EconRowsEnd
                Dim TagName As String = CStr(.Rows(RowNum).Tag)
                .Cells(RowNum, EconCol).Value = ConvertValue(TagName, ToDisplayUnits, CallByName(Econ, TagName, CallType.Get))
            Next
        End With
        SetRowHeights(fpsvEconomics, EconRowsStart, EconRowsEnd, My.Settings.RowHeightMultiplier)
        txtNotes.Text = Econ.Notes
        txtNotes.Modified = False
    End Sub

    ''' <summary>
    ''' Rebuilds the cell types, headers and values of the shown template. Called after currency,
    ''' unit or language changes (RedrawOpenForms, Settings).
    ''' </summary>
    Public Sub DrawForm()
        If Not FeedlotLoaded Then Exit Sub
        ' Unsaved notes are kept, because redrawing fills the notes box again.
        SaveNotes()
        fpsEconomics.SuspendLayout()
        SetupEconomicsCellTypes()
        SetupEconomicsRowHeaders()
        PopulateEconomicsRows(CurEconomics)
        fpsEconomics.ResumeLayout()
    End Sub
#End Region

#Region "Data Update/Save"
    Private Sub fpsEconomics_Change(sender As Object, e As ChangeEventArgs) Handles fpsEconomics.Change
        If e.Row >= EconRowsStart And e.Row <= EconRowsEnd And e.Column = EconCol Then
            EconomicsDataChanged(e.Row, e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Saves one edited cell. The row tag is the clsEconomics property and the DBEditEconomics
    ''' column. A cleared cell, an invalid date or a non-number is not saved and the stored value is
    ''' shown again. The name row is locked, so every other row holds a date, a number or a check
    ''' box (IsNumeric is True for a Boolean).
    ''' </summary>
    Private Sub EconomicsDataChanged(ByVal ChangedRow As Int32, ByVal ChangedCol As Int32)
        Dim TagName As String = CStr(fpsvEconomics.Rows(ChangedRow).Tag)
        Dim QueryValueOld As Object = fpsvEconomics.Cells(ChangedRow, ChangedCol).Value
        If Not If(TagName = "EconDate", IsDate(QueryValueOld), IsNumeric(QueryValueOld)) Then
            PopulateEconomicsRows(CurEconomics)
            Exit Sub
        End If
        If TagName = "EconDate" Then QueryValueOld = CDate(QueryValueOld).Date
        Dim QueryValueNew As Object = ConvertValue(TagName, FromDisplayUnits, QueryValueOld)

        ' The name and date are read before the property changes. DBEditEconomics finds the row by
        ' EconID.
        With CurEconomics
            DBEditEconomics(.EconName, .EconDate, TagName, QueryValueNew, .EconID)
            CallByName(CurEconomics, TagName, CallType.Set, QueryValueNew)
            .LastUpdateDate = Now()
            fpsvEconomics.Cells(LastUpdateDateRow, EconCol).Value = .LastUpdateDate
        End With
        ' The date is part of the text the selectors show.
        If TagName = "EconDate" Then
            PopulateEconomicsCombo()
            ShowEconomics(CurEconomics)
            SetRelatedFormsRefreshStatus()
        End If
    End Sub

    ''' <summary>
    ''' Notes are saved when focus leaves the box, and before another template is shown or the
    ''' window closes, only if the text was modified.
    ''' </summary>
    Private Sub txtNotes_Leave(sender As Object, e As EventArgs) Handles txtNotes.Leave
        SaveNotes()
    End Sub

    Private Sub SaveNotes()
        If Not FeedlotLoaded OrElse txtNotes.Modified = False Then Exit Sub
        With CurEconomics
            DBEditEconomics(.EconName, .EconDate, "Notes", txtNotes.Text, .EconID)
            .Notes = txtNotes.Text
            .LastUpdateDate = Now()
            fpsvEconomics.Cells(LastUpdateDateRow, EconCol).Value = .LastUpdateDate
        End With
        txtNotes.Modified = False
    End Sub
#End Region

#Region "Create, Copy, Rename and Delete Templates"
    ''' <summary>
    ''' Asks for a template name until it is not empty and not already used by a template other
    ''' than Renamed. Returns "" when the user cancels or enters nothing, which callers take as no
    ''' change. Names must be unique because DBAddEconomics finds a new template's ID by name and
    ''' date.
    ''' </summary>
    Private Function GetNewEconName(ByVal Prompt As String, ByVal DefaultName As String, Optional ByVal Renamed As clsEconomics = Nothing) As String
        Dim NewName As String = Trim(InputBox(Prompt, RM.GetString("Enter Economic Template Name"), DefaultName))
        Do While NewName <> "" AndAlso Economics.Exists(Function(x) x IsNot Renamed AndAlso x.EconName = NewName)
            NewName = Trim(InputBox(RM.GetString("The Economic Template name you entered already exists.") & vbNewLine & vbNewLine & Prompt,
                                    RM.GetString("Enter Economic Template Name"), NewName))
        Loop
        Return NewName
    End Function

    Private Sub TSBCreateEconomics_Click(sender As Object, e As EventArgs) Handles TSBCreateEconomics.Click
        Dim NewName As String = GetNewEconName(RM.GetString("Please enter a name for the new Economic Template"), RM.GetString("New Economic Template"))
        If NewName = "" Then Exit Sub
        AddEconomics(New clsEconomics(NewName, Today))
    End Sub

    Private Sub TSBCopyEconomics_Click(sender As Object, e As EventArgs) Handles TSBCopyEconomics.Click
        ' Toolstrip clicks do not take the focus, so the notes box gets no Leave. The notes are
        ' saved first, so the copy carries them.
        SaveNotes()
        Dim NewName As String = GetNewEconName(RM.GetString("Please enter a name for the copy of the Economic Template"), CurEconomics.EconName)
        If NewName = "" Then Exit Sub
        Dim NewEcon As New clsEconomics(CurEconomics, NewName)
        NewEcon.EconDate = Today
        AddEconomics(NewEcon)
    End Sub

    ''' <summary>
    ''' Saves a new template, reloads the list and shows the new one.
    ''' </summary>
    Private Sub AddEconomics(ByVal NewEcon As clsEconomics)
        ' Saved before the reload replaces the template objects.
        SaveNotes()
        DBAddEconomics(NewEcon.EconName, NewEcon.EconDate, NewEcon)
        Dim Econ As clsEconomics = LoadEconomics(NewEcon.EconID)
        PopulateEconomicsCombo()
        ShowEconomics(Econ)
        SetRelatedFormsRefreshStatus()
    End Sub

    Private Sub TSBRenameEconomics_Click(sender As Object, e As EventArgs) Handles TSBRenameEconomics.Click
        SaveNotes()
        Dim NewName As String = GetNewEconName(RM.GetString("Please enter a new name for the Economic Template"), CurEconomics.EconName, CurEconomics)
        If NewName = "" Then Exit Sub
        With CurEconomics
            DBEditEconomics(.EconName, .EconDate, "EconName", NewName, .EconID)
            .EconName = NewName
            .LastUpdateDate = Now()
        End With
        PopulateEconomicsCombo()
        ShowEconomics(CurEconomics)
        SetRelatedFormsRefreshStatus()
    End Sub

    ''' <summary>
    ''' Deletes the shown template after confirmation. Groups keep their own copies of the values.
    ''' </summary>
    Private Sub TSBDeleteEconomics_Click(sender As Object, e As EventArgs) Handles TSBDeleteEconomics.Click
        If MessageBox.Show(RM.GetString("Delete the Economic Template") & " '" & CurEconomics.NameAndDate & "'?",
                           RM.GetString("Delete Template"), MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                           MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        txtNotes.Modified = False
        DBDeleteEconomics(CurEconomics.EconName, CurEconomics.EconDate, CurEconomics.EconID)
        Dim Econ As clsEconomics = LoadEconomics(-1)
        PopulateEconomicsCombo()
        ShowEconomics(Econ)
        SetRelatedFormsRefreshStatus()
    End Sub
#End Region

#Region "Setting Global Forms Refresh Status"
    ''' <summary>
    ''' Asks the Cattle Groups and Simulation screens to rebind their Economics selectors. A pending
    ''' request is only ever raised, never lowered.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus()
        Dim Changes As Integer = CInt(RefreshWhat.Selectors)
        If Not IsNothing(FormCattleGroups) Then
            If Changes > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = Changes
        End If
        If Not IsNothing(FormSimulation) Then
            If Changes > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = Changes
        End If
    End Sub
#End Region

End Class
