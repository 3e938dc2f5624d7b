' Saves and restores this form's size, location and window state through My.Settings, and opens
' the Day Steps form on the current group. SetupFormSizeLocState applies the saved size, then
' location, then state, and replaces values that are too small, negative, minimized or maximized;
' FormClosing runs SaveFormSizeLocState to write them back. Once FormShown is set, Resize turns a
' maximize into a Normal window at the origin sized by AppearanceFunctions.MaxSize, then saves at
' once. Combo highlight clearing is queued through BeginInvoke, and double-clicking a group-name
' cell selects that group in the combo.
Imports FarPoint.Win.Spread

Partial Public Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parameterless signature used to queue the UnHighlight methods with BeginInvoke.
    ''' </summary>
    Public Delegate Sub InvokeDelegate()

    Private Sub TSBDaySteps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBDaySteps.Click
        OpenDayStepsForm(False, False)
    End Sub

    Private Sub OpenDayStepsForm(ByVal AlwaysOpenNew As Boolean, ByVal ShowAsDialog As Boolean)
        ' The wait cursor stays until the Day Steps form is opened and its group is selected.
        Cursor = Cursors.WaitCursor
        Dim f As Boolean = OpenFormOfSpecifiedType("frmDaySteps", False, False)
        ' Selected by GroupID, since this form's list order can differ from Day Steps' own list.
        FormDaySteps.comboCattleGroup.SelectedValue = CurrentCG.GroupID
        Cursor = Cursors.Default
    End Sub

    Private Sub frmCattleGroupsMultiTabSpread_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Releases the shared reference to this form once it has closed.
        FormCattleGroups = Nothing
    End Sub

    Private Sub frmCattleGroupsMultiTabSpread_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        If FormShown Then 'need to allow window to be "shown" and the actual shown event to complete before I can do anything
            Me.SuspendLayout()
            If Me.WindowState = FormWindowState.Maximized Then ' if form is being maximized, we want to handle this by changing sizing and then set Me.WindowState to Normal
                ' Setting WindowState here raises Resize again; on that pass the state is Normal,
                ' so only the saving steps run.
                Me.WindowState = FormWindowState.Normal
                Me.Location = New Point(0, 0)
                Me.Size = AppearanceFunctions.MaxSize()
            End If

            ' Every resize after showing writes the settings, so the last geometry is kept even
            ' before FormClosing runs.
            My.Settings.frmCattleGroupsSize = Me.Size
            My.Settings.frmCattleGroupsLocation = Me.Location
            My.Settings.frmCattleGroupsState = Me.WindowState
            My.Settings.Save()

            UnHighlightSelectors()
            Me.ResumeLayout(True)
        End If
    End Sub

    Private Sub SetupFormSizeLocState()
        SetupFormSize()
        SetupFormLocation()
        SetupFormState()
    End Sub

    Private Sub SetupFormSize()
        ' Because Or is used, one small dimension is enough: a saved 800x150 resets both height
        ' and width to the defaults, which are then saved.
        If My.Settings.frmCattleGroupsSize.Height < 200 Or My.Settings.frmCattleGroupsSize.Width < 200 Then
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmCattleGroupsSize = Me.Size
            My.Settings.Save()
        Else
            Me.Height = My.Settings.frmCattleGroupsSize.Height
            Me.Width = My.Settings.frmCattleGroupsSize.Width
        End If
    End Sub

    Private Sub SetupFormLocation()
        Dim LocationChanged As Boolean = False
        Me.Location = My.Settings.frmCattleGroupsLocation
        ' Only negative coordinates are clamped. For example, a saved (-8, 40) becomes (0, 40) and
        ' is saved back, while a location past the right or bottom edge is kept.
        If Me.Left < 0 Then
            Me.Left = 0
            LocationChanged = True
        End If
        If Me.Top < 0 Then
            Me.Top = 0
            LocationChanged = True
        End If
        If LocationChanged Then
            My.Settings.frmCattleGroupsLocation = Me.Location
            My.Settings.Save()
        End If
    End Sub

    Private Sub SetupFormState()
        ' The window never opens minimized or maximized: Minimized becomes Normal, and Maximized
        ' becomes Normal at the origin with the default size.
        If My.Settings.frmCattleGroupsState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        ElseIf My.Settings.frmCattleGroupsState = FormWindowState.Maximized Then
            Me.Left = 0
            Me.Top = 0
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmCattleGroupsSize = Me.Size
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub SaveFormSizeLocState()
        SaveFormSize()
        SaveFormLocation()
        SaveFormState()
    End Sub

    Private Sub SaveFormSize()
        ' A zero height or width, such as 0x0, is replaced by the defaults before saving, so the
        ' next start does not restore an empty window.
        If Me.Size.Height = 0 Or Me.Size.Width = 0 Then
            Me.SuspendLayout()
            Me.Height = FormDefaultHeight
            Me.Width = FormDefaultWidth
            My.Settings.frmCattleGroupsSize = Me.Size
        Else
            My.Settings.frmCattleGroupsSize = Me.Size
        End If
        My.Settings.Save()
    End Sub

    Private Sub SaveFormLocation()
        My.Settings.frmCattleGroupsLocation = Me.Location
        My.Settings.Save()
    End Sub

    Private Sub SaveFormState()
        ' Minimized is stored as Normal, so SetupFormState never has to restore a minimized
        ' window.
        If Me.WindowState = FormWindowState.Minimized Then
            My.Settings.frmCattleGroupsState = FormWindowState.Normal
        Else
            My.Settings.frmCattleGroupsState = Me.WindowState
        End If
        My.Settings.Save()
    End Sub

    Private Sub frmCattleGroups_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveFormSizeLocState()
    End Sub

    Private Sub UnHighlightSelectors()
        ' Each combo is posted to only if its handle exists, because BeginInvoke needs a created
        ' window handle.
        If comboCattleGroup.IsHandleCreated Then comboCattleGroup.BeginInvoke(New InvokeDelegate(AddressOf UnHighlightCattleGroupSelector))
        If comboEconomics.IsHandleCreated Then comboEconomics.BeginInvoke(New InvokeDelegate(AddressOf UnHighlightEconomicsSelector))
        If cboEnvironment.IsHandleCreated Then cboEnvironment.BeginInvoke(New InvokeDelegate(AddressOf UnHighlightEnvironmentSelector))
    End Sub
    Public Sub UnHighlightCattleGroupSelector()
        ' Clearing SelectionLength removes the text highlight and leaves the selected item
        ' unchanged.
        comboCattleGroup.SelectionLength = 0
    End Sub
    Public Sub UnHighlightEconomicsSelector()
        comboEconomics.SelectionLength = 0
    End Sub
    Public Sub UnHighlightEnvironmentSelector()
        cboEnvironment.SelectionLength = 0
    End Sub

    Private Sub fpsCattleGroups_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsCattleGroups.CellDoubleClick
        Dim CR As Cell
        Dim R As Row
        R = fpsCattleGroups.ActiveSheet.ActiveRow
        CR = fpsCattleGroups.ActiveSheet.ActiveCell
        ' Only rows tagged "GroupName" respond; the cell value is matched by GroupName, and the
        ' resulting CattleGroups index is used directly as the combo's SelectedIndex.
        If R.Tag = "GroupName" Then
            Dim SelectedTag As Integer = CattleGroups.FindIndex(Function(x) x.GroupName = CR.Value)
            ' FindIndex returns -1 when no group has that name, so the method exits and the
            ' selection stays as it was.
            If SelectedTag < 0 Or SelectedTag > CattleGroups.Count Then Exit Sub
            comboCattleGroup.SelectedIndex = SelectedTag
            ' Marks the event cancelled so the spread skips its own double-click handling.
            e.Cancel = True
        End If
    End Sub 'fpsCattleGroups_CellDoubleClick

End Class
