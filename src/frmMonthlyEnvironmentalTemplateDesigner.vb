Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Creates, copies, renames, edits and deletes the monthly environmental templates. Each template
''' is a file in Monthly_Templates_Folder_Path shared by all feedlots, so this screen needs no open
''' feedlot. The grid edits the template object held in Env_Templates and saves its file at once.
''' </summary>
Public Class frmMonthlyEnvironmentalTemplateDesigner
    ''' <summary>
    ''' Set only in the Shown handler, so the Resize handler ignores any maximize that happens while
    ''' the form is still loading and being laid out.
    ''' </summary>
    Private FormShown As Boolean = False
    ''' <summary>
    ''' Raised while SetUp_Templates refills cboTemplates, so SelectedIndexChanged does not fill the
    ''' grid halfway through; SetUp_Templates fills it once itself at the end.
    ''' </summary>
    Private SelectorBeingUpdated As Boolean = False

    ''' <summary>
    ''' Row tags: the captions clsMonthly_ENV_Template.Edit_Value takes. The Prev_ values follow
    ''' from these through Edit_Value.
    ''' </summary>
    Private ReadOnly RowTags() As String = {"Temp", "Relative Humidity (%)", "Wind Speed", "Hours in Sun",
                                           "Storm Exposure?", "Night Temp", "Mud Depth", "Coat Condition", "Hair Depth"}

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmMonthlyEnvironmentalTemplateDesigner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The status label's color is saved so it can be put back once loading is done.
        Dim OrgColor As Color = FormMain.TSSLabelMain.BackColor
        FormMain.TSSLabelMain.Text = RM.GetString("Loading Environmental Templates Screen...")
        FormMain.TSSLabelMain.BackColor = Color.Khaki
        Me.Font = My.Settings.ProgramFont

        Me.Text = RM.GetString("Environmental Templates")
        lblTemplate.Text = RM.GetString("Template")
        btnCreate.Text = RM.GetString("Create")
        btnCopy.Text = RM.GetString("Copy")
        btnRename.Text = RM.GetString("Rename")
        btnDelete.Text = RM.GetString("Delete")

        ' The grid's rows, columns and row tags must exist before SetUp_Templates fills them,
        ' because SetupTemplateRows and PopulateTemplateRows index Rows(r) and Cells(r, m).
        SetupFpSpread()
        SetUp_Templates("")

        FormMain.TSSLabelMain.BackColor = OrgColor
        FormMain.TSSLabelMain.Text = ""
    End Sub

    Private Sub frmMonthlyEnvironmentalTemplateDesigner_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        FormShown = True
    End Sub

    Private Sub frmMonthlyEnvironmentalTemplateDesigner_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Maximizing after the form is shown becomes a normal window at the top-left corner, sized
        ' by AppearanceFunctions.MaxSize.
        If FormShown AndAlso Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.Location = New Point(0, 0)
            Me.Size = AppearanceFunctions.MaxSize()
        End If
    End Sub

#Region "FpSpread Setup"
    Private Sub SetupFpSpread()
        With fpsEnvTemplate
            .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.FloatingFocusOnly
            .HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .Font = My.Settings.ProgramFont
        End With
        With fpsvEnvTemplate
            ' One row for each RowTags entry and 12 columns, one for each month, where column m
            ' holds month m + 1.
            .RowCount = RowTags.Length
            .ColumnCount = 12
            .AlternatingRows(0).BackColor = My.Settings.OddRowColor
            .AlternatingRows(1).BackColor = My.Settings.EvenRowColor
            ' The range runs from cell (0, 0) to (RowCount - 1, 11), which covers every value
            ' cell.
            .Cells(0, 0, .RowCount - 1, 11).HorizontalAlignment = CellHorizontalAlignment.Center
            .RowHeader.ColumnCount = 1
            .RowHeaderAutoText = HeaderAutoText.Blank
            .RowHeader.Columns(0).Width = 200
            .RowHeader.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
            For m As Integer = 0 To 11
                ' MonthName(m + 1, True) gives the abbreviated month name, so column 0 is headed
                ' with January's short name.
                .ColumnHeader.Cells(0, m).Value = MonthName(m + 1, True)
                .SetColumnWidth(m, 70)
            Next
            For r As Integer = 0 To RowTags.Length - 1
                ' fpsEnvTemplate_Change reads this tag to choose a unit conversion and to name the
                ' value for Edit_Value, so a tag must stay on its own row.
                .Rows(r).Tag = RowTags(r)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Cell types and unit labels follow My.Settings.Metric, so they are set again on every redraw.
    ''' </summary>
    Private Sub SetupTemplateRows()
        ' CellTypes, Units and RowTags line up index by index, so adding a row needs an entry in
        ' all three. For example, index 2 is "Wind Speed" with PeriodWindSpeedCT and the kphORmph
        ' unit.
        Dim CellTypes() As ICellType = {PeriodTemperatureCT, GeneralDecimal1CT, PeriodWindSpeedCT, GeneralDecimal1CT,
                                        GeneralCheckBoxCT, GeneralCheckBoxCT, PeriodMudDepthCT, comboCoatCondCT, PeriodHairDepthCT}
        Dim Units() As String = {" (" & CORF() & ")", "", " (" & kphORmph() & ")", "", "", "", " (" & cmORin() & ")", "", " (" & cmORin() & ")"}
        For r As Integer = 0 To RowTags.Length - 1
            fpsvEnvTemplate.Rows(r).CellType = CellTypes(r)
            ' The header is the indent, then the translated tag, then the unit in parentheses if
            ' there is one. Rows with an empty Units entry, such as the check boxes, show no unit.
            fpsvEnvTemplate.RowHeader.Cells(r, 0).Value = RowHeaderIndentStr & RM.GetString(RowTags(r)) & Units(r)
        Next
    End Sub
#End Region 'FpSpread Setup

#Region "Templates"
    ''' <summary>
    ''' Rebuilds the template list and the grid. "" keeps the template shown (or CurEnv_Template, or
    ''' the first one); a name selects that template.
    ''' </summary>
    Public Sub SetUp_Templates(ByVal TemplateName As String)
        ' An empty list is created when none exists, so the Add and Exists calls later in this
        ' form always have a list to use.
        If IsNothing(Env_Templates) Then Env_Templates = New List(Of clsMonthly_ENV_Template)
        ' The name is chosen in this order: the argument, then the current selection, then
        ' CurEnv_Template's name.
        If String.IsNullOrEmpty(TemplateName) Then TemplateName = CStr(cboTemplates.SelectedItem)
        If String.IsNullOrEmpty(TemplateName) AndAlso Not IsNothing(CurEnv_Template) Then TemplateName = CurEnv_Template.Name

        SelectorBeingUpdated = True
        cboTemplates.Items.Clear()
        For Each MET As clsMonthly_ENV_Template In Env_Templates
            cboTemplates.Items.Add(MET.Name)
        Next
        ' A name that is missing from the rebuilt list falls back to index 0. With no templates at
        ' all, Idx stays -1 and nothing is selected.
        Dim Idx As Integer = cboTemplates.Items.IndexOf(If(TemplateName, ""))
        If Idx < 0 AndAlso cboTemplates.Items.Count > 0 Then Idx = 0
        cboTemplates.SelectedIndex = Idx
        SelectorBeingUpdated = False

        ' Cell types are applied before values, so a switch between Metric and English takes
        ' effect before the numbers are shown in it.
        SetupTemplateRows()
        PopulateTemplateRows()
    End Sub

    Private Function SelectedTemplate() As clsMonthly_ENV_Template
        ' With no selection, Nothing is returned, and PopulateTemplateRows then disables the
        ' buttons and the grid.
        If cboTemplates.SelectedIndex < 0 Then Return Nothing
        Return Get_Monthly_Environmental_Template(CStr(cboTemplates.SelectedItem))
    End Function

    Private Function TemplateFile(ByVal TemplateName As String) As String
        ' Built as Save_Monthly_Environmental_Template builds it.
        Return Monthly_Templates_Folder_Path & "\" & TemplateName & ".jalnenex_env_template"
    End Function

    Private Sub PopulateTemplateRows()
        Dim MET As clsMonthly_ENV_Template = SelectedTemplate()
        Dim HasTemplate As Boolean = Not IsNothing(MET)
        btnCopy.Enabled = HasTemplate
        btnRename.Enabled = HasTemplate
        btnDelete.Enabled = HasTemplate
        fpsEnvTemplate.Enabled = HasTemplate
        With fpsvEnvTemplate
            ' Only the values are cleared, in all rows and 12 columns, so a missing template
            ' leaves an empty, disabled grid.
            .ClearRange(0, 0, .RowCount, 12, True)
            If Not HasTemplate Then Exit Sub
            For m As Integer = 0 To 11
                ' Temperature, wind, mud and hair values are converted to display units here, and
                ' fpsEnvTemplate_Change converts them back with the matching Retrieve functions.
                ' Rows 1, 3, 4 and 5 are shown as stored.
                .Cells(0, m).Value = DisplayTemp(MET.Temp(m))
                .Cells(1, m).Value = MET.RH(m)
                .Cells(2, m).Value = DisplayWindSpeed(MET.Wind(m))
                .Cells(3, m).Value = MET.HrsInSun(m)
                .Cells(4, m).Value = MET.StormExposure(m)
                .Cells(5, m).Value = MET.MinNightTemp(m)
                .Cells(6, m).Value = DisplaySmDepth(MET.MudDepth(m))
                ' Coat condition is stored in English and shown translated. GetEnglishItem in the
                ' change handler does the reverse.
                .Cells(7, m).Value = GetTranslatedItem(comboCoatCondCT, MET.CoatCond(m))
                .Cells(8, m).Value = DisplaySmDepth(MET.HairDepth(m))
                ' Wide enough for the coat condition text.
                .SetColumnWidth(m, Math.Max(70, CInt(.Columns(m).GetPreferredWidth())))
            Next
            ' Row heights are set after every value is in place.
            SetRowHeights(fpsvEnvTemplate, 0, .RowCount - 1, My.Settings.RowHeightMultiplier)
        End With
    End Sub

    Private Sub cboTemplates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTemplates.SelectedIndexChanged
        If SelectorBeingUpdated Then Exit Sub
        PopulateTemplateRows()
    End Sub

    ''' <summary>
    ''' Asks for a template name until it is a valid, unused file name. Returns "" on Cancel.
    ''' </summary>
    Private Function AskTemplateName(ByVal Prompt As String, ByVal DefaultName As String) As String
        Dim NewName As String = DefaultName
        Do
            ' InputBox returns an empty string on Cancel, and after Trim a name of only spaces is
            ' empty too, so both end the prompt with "".
            NewName = Trim(InputBox(Prompt, RM.GetString("Environmental Template Name"), NewName))
            If NewName = "" Then Return ""
            ' After a rejected name, the loop asks again and offers the rejected text as the
            ' default.
            If Check_FileName_Validity(NewName) <> "OK" Then
                MsgBox(RM.GetString("The name contains characters that can not be used in a file name.") & vbNewLine & vbNewLine &
                       RM.GetString("Please enter another name."), MsgBoxStyle.Exclamation, RM.GetString("Invalid Name"))
            ElseIf Env_Templates.Exists(Function(t) String.Equals(t.Name, NewName, StringComparison.OrdinalIgnoreCase)) OrElse IO.File.Exists(TemplateFile(NewName)) Then
                MsgBox(RM.GetString("An Environmental Template with this name already exists.") & vbNewLine & vbNewLine &
                       RM.GetString("Please enter another name."), MsgBoxStyle.Exclamation, RM.GetString("Invalid Name"))
            Else
                Return NewName
            End If
        Loop
    End Function

    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        Dim NewName As String = AskTemplateName(RM.GetString("Please enter a name for the new Environmental Template"), RM.GetString("New Environmental Template"))
        ' A new template is built only when a name was accepted.
        If NewName <> "" Then AddTemplate(New clsMonthly_ENV_Template(NewName))
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        Dim MET As clsMonthly_ENV_Template = SelectedTemplate()
        If IsNothing(MET) Then Exit Sub
        ' The suggested name is the source name, a space and the translated word "Copy".
        Dim NewName As String = AskTemplateName(RM.GetString("Please enter a name for the copy of the Environmental Template"), MET.Name & " " & RM.GetString("Copy"))
        If NewName <> "" Then AddTemplate(New clsMonthly_ENV_Template(MET, NewName))
    End Sub

    ''' <summary>
    ''' The file is saved first, so a failed save leaves Env_Templates and the list unchanged.
    ''' </summary>
    Private Sub AddTemplate(ByVal MET As clsMonthly_ENV_Template)
        Try
            Save_Monthly_Environmental_Template(MET)
        Catch ex As Exception
            MsgBox(RM.GetString("The Environmental Template could not be saved.") & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, RM.GetString("Error"))
            Exit Sub
        End Try
        Env_Templates.Add(MET)
        ' Passing the new name selects the new template in the rebuilt list.
        SetUp_Templates(MET.Name)
        SetRelatedFormsRefreshStatus()
        FormMain.TSSLabelMain.Text = RM.GetString("Environmental Template saved:") & " " & MET.Name
    End Sub

    ''' <summary>
    ''' The same object keeps its place in Env_Templates, so CurEnv_Template stays valid. The file
    ''' is written under the new name before the old file is removed.
    ''' </summary>
    Private Sub btnRename_Click(sender As Object, e As EventArgs) Handles btnRename.Click
        Dim MET As clsMonthly_ENV_Template = SelectedTemplate()
        If IsNothing(MET) Then Exit Sub
        Dim OldName As String = MET.Name
        Dim NewName As String = AskTemplateName(RM.GetString("Please enter a new name for the Environmental Template"), OldName)
        If NewName = "" Then Exit Sub
        Try
            ' The name is set before saving because the save path comes from the name. The catch
            ' puts the old name back.
            MET.Name = NewName
            Save_Monthly_Environmental_Template(MET)
            If IO.File.Exists(TemplateFile(OldName)) Then IO.File.Delete(TemplateFile(OldName))
        Catch ex As Exception
            MET.Name = OldName
            MsgBox(RM.GetString("The Environmental Template could not be renamed.") & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, RM.GetString("Error"))
            Exit Sub
        End Try
        ' The saved current environment name follows the rename so that it still points to this
        ' template.
        If My.Settings.CurrentEnvironmentName = OldName Then
            My.Settings.CurrentEnvironmentName = NewName
            My.Settings.Save()
        End If
        SetUp_Templates(NewName)
        SetRelatedFormsRefreshStatus()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim MET As clsMonthly_ENV_Template = SelectedTemplate()
        If IsNothing(MET) Then Exit Sub
        ' Only an explicit Yes goes on to delete.
        If MsgBox(RM.GetString("Delete the Environmental Template") & " '" & MET.Name & "'?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question,
                  RM.GetString("Delete Environmental Template")) <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' The file is removed before anything in memory changes, so a failed delete leaves the
            ' list and the settings as they were.
            If IO.File.Exists(TemplateFile(MET.Name)) Then IO.File.Delete(TemplateFile(MET.Name))
        Catch ex As Exception
            MsgBox(RM.GetString("The Environmental Template could not be deleted.") & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, RM.GetString("Error"))
            Exit Sub
        End Try
        Action__Delete_Environmental_Template(MET.Name)
        ' When the deleted template was the current one, CurEnv_Template becomes the first entry
        ' of Env_Templates after the call above, or Nothing if the list is empty.
        If CurEnv_Template Is MET Then CurEnv_Template = Env_Templates.FirstOrDefault()
        If My.Settings.CurrentEnvironmentName = MET.Name Then
            My.Settings.CurrentEnvironmentName = ""
            My.Settings.Save()
        End If
        ' The deleted name is no longer in the list, so the rebuild falls back to the first
        ' template.
        SetUp_Templates("")
        SetRelatedFormsRefreshStatus()
    End Sub
#End Region 'Templates

#Region "Data Update/Save"
    ''' <summary>
    ''' Display units go back to the stored metric values, and the coat text back to English, before
    ''' Edit_Value stores them. The template's file is rewritten after each edit.
    ''' </summary>
    Private Sub fpsEnvTemplate_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fpsEnvTemplate.Change
        Dim MET As clsMonthly_ENV_Template = SelectedTemplate()
        ' Edits are ignored when no template is selected or when the cell lies outside the 9 by 12
        ' value area.
        If IsNothing(MET) OrElse e.Row < 0 OrElse e.Row >= RowTags.Length OrElse e.Column < 0 OrElse e.Column > 11 Then Exit Sub
        Dim TagName As String = CStr(fpsvEnvTemplate.Rows(e.Row).Tag)
        Dim NewValue As Object = fpsvEnvTemplate.Cells(e.Row, e.Column).Value
        ' A cleared value cell keeps the stored value.
        If TagName <> "Storm Exposure?" AndAlso TagName <> "Night Temp" AndAlso String.IsNullOrEmpty(CStr(NewValue)) Then
            PopulateTemplateRows()
            Exit Sub
        End If
        Try
            Select Case TagName
                Case "Temp"
                    ' CSng raises an error on text that is not a number, and the catch below
                    ' reports it. The grid is then refilled with the stored value.
                    NewValue = RetrieveTemp(CSng(NewValue))
                Case "Wind Speed"
                    NewValue = RetrieveWindSpeed(CSng(NewValue))
                Case "Mud Depth", "Hair Depth"
                    NewValue = RetrieveSmDepth(CSng(NewValue))
                Case "Coat Condition"
                    NewValue = GetEnglishItem(comboCoatCondCT, CStr(NewValue))
                    ' Text that does not match any coat condition item keeps the month's stored
                    ' value.
                    If NewValue = "" Then NewValue = MET.CoatCond(e.Column)
                Case "Storm Exposure?", "Night Temp"
                    ' If(NewValue, False) turns an empty check box value into False before the
                    ' conversion.
                    NewValue = CBool(If(NewValue, False))
                Case Else
                    NewValue = CSng(NewValue)
            End Select
            ' The column index 0–11 is passed as the month.
            MET.Edit_Value(TagName, e.Column, NewValue)
            Save_Monthly_Environmental_Template(MET)
        Catch ex As Exception
            MsgBox(RM.GetString("The Environmental Template could not be saved.") & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, RM.GetString("Error"))
        End Try
        ' The grid is always refilled, even after a failure, so it shows the values the template
        ' object holds.
        PopulateTemplateRows()
    End Sub
#End Region 'Data Update/Save

#Region "Setting Global Forms Refresh Status"
    ''' <summary>
    ''' The Cattle Groups and Simulation screens list the templates by index into Env_Templates, so
    ''' they rebuild their selectors. A pending higher request is never lowered.
    ''' </summary>
    Private Sub SetRelatedFormsRefreshStatus()
        ' Requests are compared as integers. A form that already has a value above Selectors keeps
        ' it.
        Dim Changes As Integer = CInt(RefreshWhat.Selectors)
        If Not IsNothing(FormCattleGroups) Then
            If Changes > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = Changes
        End If
        If Not IsNothing(FormSimulation) Then
            If Changes > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = Changes
        End If
    End Sub
#End Region

#Region "Closing Events"
    ''' <summary>
    ''' The shared form reference is cleared only when it points to this instance.
    ''' </summary>
    Private Sub frmMonthlyEnvironmentalTemplateDesigner_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Clears the shared reference so the screen can be opened again.
        If FormMonthlyEnv Is Me Then FormMonthlyEnv = Nothing
    End Sub
#End Region

    Private Sub frmMonthlyEnvironmentalTemplateDesigner_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter, MyBase.GotFocus
        ' The form is brought to the front both when it is entered and when it gets focus.
        Me.BringToFront()
    End Sub

End Class
