Public Class frmRecipesImport
    Dim ProFarmFileName As String
    Dim CleanFarmFileName As String
    Dim RecipeNames As New List(Of String)

    Private Sub frmRecipesImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SelectFarmFileAndSetupForm()
    End Sub

    ''' <summary>
    ''' Runs on load and on Select Farm; each run replaces the file name, the text box and the
    ''' recipe list.
    ''' </summary>
    Private Sub SelectFarmFileAndSetupForm()
        ProFarmFileName = SelectFarmFile()
        CleanFarmFileName = GetCleanFarmName(ProFarmFileName)
        txtFarm.Text = CleanFarmFileName
        RecipeNames = ProFarmDB_GetRecipes(ProFarmFileName)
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

    Private Sub btnImportRecipes_Click(sender As Object, e As EventArgs) Handles btnImportRecipes.Click
        MsgBox("This will import the Recipes.")
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
