Public Class frmRecipesImport
    Dim ProFarmFileName As String
    Dim CleanFarmFileName As String
    Dim RecipeNames As New List(Of String)

    Private Sub frmRecipesImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SelectFarmFileAndSetupForm()
    End Sub

    ''' <summary>
    ''' Runs on load and on Select Farm; each run that picks a file replaces the file name, the
    ''' text box and the recipe list.
    ''' </summary>
    Private Sub SelectFarmFileAndSetupForm()
        Dim SelectedFileName As String = SelectFarmFile()
        If SelectedFileName = "" Then Exit Sub
        ProFarmFileName = SelectedFileName
        CleanFarmFileName = GetCleanFarmName(ProFarmFileName)
        txtFarm.Text = CleanFarmFileName
        ' A file that cannot be opened (or no OleDb at all) leaves the list empty with a message.
        Try
            RecipeNames = ProFarmDB_GetRecipes(ProFarmFileName)
        Catch ex As Exception
            RecipeNames = New List(Of String)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, RM.GetString("Load Farm Error"))
        End Try
        PopulateRecipesSelectorCLB(clbRecipes, RecipeNames)
    End Sub

    Private Function SelectFarmFile() As String
        With OpenFileDialog
            .Title = RM.GetString("Open Farm")
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            .Filter = RM.GetString("JALNENEX.Cattle.Pro Files") & "|*.jalnenex_cattle_pro"
            .FileName = ""
            ' Cancel yields an empty string; any other result returns the chosen path.
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Return ""
            Return .FileName
        End With
    End Function

    Sub PopulateRecipesSelectorCLB(ByRef CLB As CheckedListBox, RNames As List(Of String), Optional ByVal CheckedItems() As String = Nothing)
        Dim i As Integer
        With CLB.Items
            .Clear()
            ' "ALL" is always item 0, so RNames(n) sits at index n + 1.
            .Add(RM.GetString("ALL"))
            If RNames.Count > 0 Then
                For n As Integer = 0 To RNames.Count - 1
                    .Add(RNames(n))
                Next
            End If
        End With
        i = 0
        If IsNothing(CheckedItems) = False Then
            For Each item As String In CheckedItems
                ' Matches by exact item text; unknown names give -1 and are skipped, and a
                ' duplicate name checks only its first match.
                i = CLB.Items.IndexOf(item)
                If i >= 0 Then CLB.SetItemChecked(i, True)
            Next
        End If
    End Sub

    Private Sub CloseForm()
        Me.Close()
        ' The Closed handler also clears FormRecipesImport, so it is cleared however the window
        ' closes.
        FormRecipesImport = Nothing
    End Sub

    Private Sub frmRecipesImport_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        FormRecipesImport = Nothing
    End Sub

    Private Sub btnSelectFarm_Click(sender As Object, e As EventArgs) Handles btnSelectFarm.Click
        SelectFarmFileAndSetupForm()
    End Sub

    ''' <summary>
    ''' Adds each checked recipe (every one when "ALL" is checked) to the open feedlot with
    ''' DBAddRecipe. A name the feedlot already has is asked for again as Paste does; Cancel skips
    ''' that recipe. The Recipes screens are then flagged to reload.
    ''' </summary>
    Private Sub btnImportRecipes_Click(sender As Object, e As EventArgs) Handles btnImportRecipes.Click
        Dim R As clsRecipe
        Dim Count As Integer = 0
        Try
            For n As Integer = 0 To RecipeNames.Count - 1
                If Not (clbRecipes.GetItemChecked(0) Or clbRecipes.GetItemChecked(n + 1)) Then Continue For
                R = FarmDB_Get_Recipe(RecipeNames(n))
                Do While FillRecipes(0, R.Name, "GetOneRecipe").Count > 0
                    R.Name = InputBox(RM.GetString("The Recipe name you entered already exists.") + vbNewLine + vbNewLine + RM.GetString("Please enter a new name for the Recipe"), RM.GetString("Enter New Recipe Name"), R.Name)
                    If R.Name = "" Then Continue For
                Loop
                DBAddRecipe(R.Name, R.DateFormulated, R)
                Count += 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, RM.GetString("Error Adding Recipe to Database"))
        End Try
        If Not IsNothing(FormRecipe) Then If RefreshWhat.ReLoad > FormRecipe.RefreshWht Then FormRecipe.RefreshWht = RefreshWhat.ReLoad
        If Not IsNothing(FormSimulation) Then If RefreshWhat.ReLoad > FormSimulation.RefreshWht Then FormSimulation.RefreshWht = RefreshWhat.ReLoad
        If Not IsNothing(FormCattleGroups) Then If RefreshWhat.ReLoad > FormCattleGroups.RefreshWht Then FormCattleGroups.RefreshWht = RefreshWhat.ReLoad
        MsgBox(RM.GetString("Recipes imported") & ": " & Count, MsgBoxStyle.Information, RM.GetString("Import Recipes"))
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
